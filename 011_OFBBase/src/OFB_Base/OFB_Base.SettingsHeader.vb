' Reads the program's settings files and GEDCOM file headers, and adds small file, range and
' header-editing helpers as shared functions of OFB_Base. Settings are looked up first in a
' project/language directory and then in the executable's directory. The old and the new
' semicolon-separated settings layouts are mapped onto the same output parameters, and
' RenameGedSetting runs before that lookup so an older GedSetting.ini is also found. The header
' readers scan the level-1 lines after "0 HEAD" and report the character set as a byte code (0
' UTF-8, 1 ANSI, 2 ANSEL, 3 ASCII, 9 undefined), together with the source system and, in two
' variants, the version. HeaderAddInfoA and HeaderAddInfoS insert dated note lines into a header
' held as an ArrayList or a string array.
Imports System.IO
Imports System.Windows.Forms

Namespace OFB_Base
Partial Public Class OFB_Base

    ''' <summary>
    ''' Returns the first line of the first settings file that exists, trying sIniFile before
    ''' sAppIniFile; it returns an empty string if neither exists or the file is empty. With
    ''' chkExist True the line is treated as a path and kept only if a file of that name exists, so
    ''' a stale path also yields "".
    ''' </summary>
    Public Shared Function Get1LineIniFile(sIniFile As String, sAppIniFile As String, Optional chkExist As Boolean = True) As String
        Dim sRet As String = ""
        Dim line As String
        Dim sIni As String
        If File.Exists(sIniFile) Then
            sIni = sIniFile
        ElseIf File.Exists(sAppIniFile) Then
            sIni = sAppIniFile
        Else
            ' Neither file exists, so reading is skipped and the empty default is returned.
            GoTo Prut
        End If

        Dim sr As StreamReader
        ' CheckAndConvert2Utf8 decides the decoding: a False result opens the file as UTF-8, any
        ' other result uses the system default code page.
        If Not CheckAndConvert2Utf8(sIni, True) Then
            sr = New StreamReader(sIni, System.Text.Encoding.UTF8)
        Else
            sr = New StreamReader(sIni, System.Text.Encoding.Default)
        End If
        line = sr.ReadLine()
        If line IsNot Nothing Then
            If chkExist Then
                If File.Exists(line) Then sRet = line
            Else
                sRet = line
            End If
        End If
        sr.Close()
Prut:
        Return sRet
    End Function

    ''' <summary>
    ''' Reads every line of the first existing file (sIniFile, then sAppIniFile) into an array sized
    ''' exactly to the line count. If neither file exists the result is a one-element array whose
    ''' only entry is Nothing; an existing but empty file gives a zero-length array, because the
    ''' final ReDim goes to upper bound -1.
    ''' </summary>
    Public Shared Function GetMultiLineIniFile(sIniFile As String, sAppIniFile As String) As String()
        ' Starts with 101 lines, indexes 0 to 100, and grows as needed.
        Dim sRet(100) As String
        Dim line As String
        Dim sIni As String = ""
        Dim sr As StreamReader
        Dim nr As Integer = 0
        If File.Exists(sIniFile) Then
            sIni = sIniFile
        ElseIf File.Exists(sAppIniFile) Then
            sIni = sAppIniFile
        Else
            ' One slot, left as Nothing, tells the caller that no file was found.
            ReDim sRet(0)
        End If
        If sIni.Length > 0 Then
            If Not CheckAndConvert2Utf8(sIni, True) Then
                sr = New StreamReader(sIni, System.Text.Encoding.UTF8)
            Else
                sr = New StreamReader(sIni, System.Text.Encoding.Default)
            End If
            line = sr.ReadLine()
            Do While line IsNot Nothing
                ' Capacity doubles when full: reaching index 101 raises the upper bound to 202,
                ' then index 203 raises it to 406, so reallocations stay few.
                If nr > sRet.GetUpperBound(0) Then ReDim Preserve sRet(nr * 2)
                sRet(nr) = line
                nr += 1
                line = sr.ReadLine()
            Loop
            sr.Close()
            ' Trims the unused slots so the length equals the number of lines read.
            ReDim Preserve sRet(nr - 1)
        End If
        Return sRet
    End Function

    ''' <summary>
    ''' Appends to the caller's list without clearing it, so repeated calls accumulate paths.
    ''' sFileEnd is a wildcard pattern such as "*.ged", and boSubDir chooses between the whole tree
    ''' below sDir and sDir alone.
    ''' </summary>
    Public Shared Sub GetDirFileList(ByRef aFileLst As ArrayList, sDir As String, boSubDir As Boolean, Optional sFileEnd As String = "*.*")
        If boSubDir Then
            For Each s As String In My.Computer.FileSystem.GetFiles(sDir, FileIO.SearchOption.SearchAllSubDirectories, sFileEnd)
                If s.Length > 0 Then
                    aFileLst.Add(s)
                End If
            Next
        Else
            For Each s As String In My.Computer.FileSystem.GetFiles(sDir, FileIO.SearchOption.SearchTopLevelOnly, sFileEnd)
                If s.Length > 0 Then
                    aFileLst.Add(s)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the size in kilobytes for 'k'/'K', gigabytes for 'g'/'G' and megabytes for any other
    ''' character, stepping by 1024; a missing file gives 0. Example: 3 145 728 bytes with 'm' gives
    ''' 3.0.
    ''' </summary>
    Public Shared Function GetFileSize(sFina As String, typ As Char) As Single
        Dim fRet As Single = 0
        If File.Exists(sFina) Then
            Dim fi As New IO.FileInfo(sFina)
            Select Case typ
                Case "k"c, "K"c
                    fRet = fi.Length / 1024.0
                Case "g"c, "G"c
                    fRet = fi.Length / 1024.0 / 1024.0 / 1024.0
                Case Else
                    fRet = fi.Length / 1024.0 / 1024.0
            End Select
        End If
        Return fRet
    End Function

    ''' <summary>
    ''' Clamps Data into bLo..bHi and returns it as Short, relying on late-bound comparisons of
    ''' Object values. Example: bLo 1, bHi 10 and Data 15 return 10, while Data "" becomes 0 and
    ''' then 1. If any step throws, such as CShort on text that is not a number, the upper bound is
    ''' returned and an error box built by InsDat from mTxt, Data and bHi, titled from mCap and typ,
    ''' is shown.
    ''' </summary>
    Public Shared Function ChkRange(bLo As Object, bHi As Object, Data As Object, typ As String, mTxt As String, mCap As String) As Short
        Dim sRet As Short

        Try
            ' Empty input counts as zero before clamping.
            If Data = "" Then Data = 0
            If Data < bLo Then Data = bLo
            If Data > bHi Then Data = bHi
            sRet = CShort(Data)
        Catch ex As Exception
            ' Any failure falls back to the upper bound.
            sRet = bHi
            MessageBox.Show(InsDat(mTxt, Data, bHi, "", ""), InsDat(mCap, typ, "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return sRet
    End Function

    ''' <summary>
    ''' entnimmt die obigen Werte aus OfbSetting.ini bzw altem BritetixSetting.ini
    ''' </summary>
    ''' <param name="sIniDir">Projektdir/lng</param>
    ''' <param name="sAppDir">Exec-Dir</param>
    ''' <param name="sGedTextEditor">Editor f GED-Files</param>
    ''' <param name="sLogTextEditor">Editor f LOG-Files(vllt auch für GedOrg-Files)</param>
    ''' <param name="sBaseDir">Basis-DIR f GED-Files</param>
    ''' <param name="iAnzDefFiles">Anzahl der Standardnamen von  GED-Files</param>
    Public Shared Sub GetBaseSetting(sIniDir As String, sAppDir As String,
                              ByRef sGedTextEditor As String,
                              ByRef sLogTextEditor As String,
                              ByRef sBaseDir As String,
                              ByRef iAnzDefFiles As Integer)
        Dim sini As String = ""
        Dim sList() As String
        Dim sLine As String
        Dim sGed As String
        Dim sLog As String
        Dim sGedDir As String
        Dim boAlt As Boolean = False

        '-- default Werte
        sGedTextEditor = ""
        ' These defaults stay in effect when no settings file is found; iAnzDefFiles gets no
        ' default here, so it then keeps the caller's value.
        sLogTextEditor = ""
        sBaseDir = "C:\"
        sGedDir = "C:\"


        'the next statements appears to be obsolete!
        'done the same within GetBaseSettingBritetix
        RenameGedSetting(sIniDir, sAppDir)

        ' There are four candidates in fixed priority: the new file in sIniDir, the old file in
        ' sIniDir, then the same pair in sAppDir. The first hit wins, so a project-level old file
        ' beats an application-level new one.
        If File.Exists(sIniDir & "\OfbSetting.ini") Then
            sini = sIniDir & "\OfbSetting.ini" '-- neue Info
            boAlt = False
        ElseIf File.Exists(sIniDir & "\BritetixSetting.ini") Then
            sini = sIniDir & "\BritetixSetting.ini" '-- alte Info
            boAlt = True
        ElseIf File.Exists(sAppDir & "\OfbSetting.ini") Then
            sini = sAppDir & "\OfbSetting.ini" '-- neue Info
            boAlt = False
        ElseIf File.Exists(sAppDir & "\BritetixSetting.ini") Then
            sini = sAppDir & "\BritetixSetting.ini" '-- alte Info
            boAlt = True
        End If
        If sini.Length > 0 Then
            ' Only the first line is read, because all settings are semicolon-separated fields on
            ' it.
            Dim srg As New StreamReader(sini, System.Text.Encoding.Default)
            sLine = srg.ReadLine
            srg.Close()
            ' Appending nine semicolons guarantees at least ten fields, so indices 0 to 9 stay in
            ' range even for a short or empty line (Nothing concatenates as an empty string).
            sList = (sLine & ";;;;;;;;;").Split(";"c)
            If boAlt Then
                ' In the old layout, field 0 is the GED editor, 1 the base directory, 2 the log
                ' editor and 3 the count of default names.
                sGed = sList(0) : sLog = sList(2)
                sGedDir = sList(1)
                Try
                    ' IIf yields a string that is converted to Integer on assignment. An empty
                    ' field gives 10, and text that is not a number throws and also ends as 10.
                    iAnzDefFiles = IIf(sList(3).Length > 0, sList(3), "10")
                Catch ex As Exception
                    iAnzDefFiles = 10
                End Try
            Else
                ' In the new layout, field 3 is the GED editor, 7 the base directory, 8 the log
                ' editor and 9 the count of default names.
                sGed = sList(3) : sLog = sList(8)
                sGedDir = sList(7)
                Try
                    iAnzDefFiles = IIf(sList(9).Length > 0, sList(9), "10")
                Catch ex As Exception
                    iAnzDefFiles = 10
                End Try
            End If
            '-- Check der Anwendungen auf Existenz. Falls diese nicht existieren, existeirt auch keine Konfiguration
            If File.Exists(sGed) Then
                sGedTextEditor = sGed
            Else
                sGedTextEditor = ""
            End If

            ' A missing log editor falls back to the GED editor, which may itself be empty.
            If File.Exists(sLog) Then
                sLogTextEditor = sLog
            Else
                sLogTextEditor = sGedTextEditor
            End If

            ' The base directory replaces the default "C:\" only when it exists.
            If Directory.Exists(sGedDir) Then
                sBaseDir = sGedDir
            End If
        End If
    End Sub

    ''' <summary>
    ''' entnimmt die obigen Werte aus OfbSetting.ini bzw altem BritetixSetting.ini
    ''' entnimmt zusaetzlich ob project head haben
    ''' </summary>
    ''' <param name="sIniDir">Projektdir/lng</param>
    ''' <param name="sAppDir">Exec-Dir</param>
    ''' <param name="sGedTextEditor">Editor f GED-Files</param>
    ''' <param name="sLogTextEditor">Editor f LOG-Files(vllt auch für GedOrg-Files)</param>
    ''' <param name="sBaseDir">Basis-DIR f GED-Files</param>
    ''' <param name="iAnzDefFiles">Anzahl der Standardnamen von  GED-Files</param>
    '''  <param name="boHead">ob project head haben</param>
    Public Shared Sub GetBaseSettingBritetix(sIniDir As String, sAppDir As String,
                              ByRef sGedTextEditor As String,
                              ByRef sLogTextEditor As String,
                              ByRef sBaseDir As String,
                              ByRef iAnzDefFiles As Integer,
                              ByRef boHead As Boolean)
        ' Same lookup, padding and field mapping as GetBaseSetting, with the header flag read in
        ' addition. boHead is assigned only when a settings file is found; otherwise it keeps the
        ' caller's value.
        Dim sini As String = ""
        Dim sList() As String
        Dim sLine, sFlags As String
        Dim sGed As String
        Dim sLog As String
        Dim sGedDir As String
        Dim boAlt As Boolean = False

        '-- default Werte
        sGedTextEditor = ""
        sLogTextEditor = ""
        sBaseDir = "C:\"
        sGedDir = "C:\"

        ' Runs before the lookup so that an old GedSetting.ini is found as BritetixSetting.ini.
        RenameGedSetting(sIniDir, sAppDir)
        If File.Exists(sIniDir & "\OfbSetting.ini") Then
            sini = sIniDir & "\OfbSetting.ini" '-- neue Info
            boAlt = False
        ElseIf File.Exists(sIniDir & "\BritetixSetting.ini") Then
            sini = sIniDir & "\BritetixSetting.ini" '-- alte Info
            boAlt = True
        ElseIf File.Exists(sAppDir & "\OfbSetting.ini") Then
            sini = sAppDir & "\OfbSetting.ini" '-- neue Info
            boAlt = False
        ElseIf File.Exists(sAppDir & "\BritetixSetting.ini") Then
            sini = sAppDir & "\BritetixSetting.ini" '-- alte Info
            boAlt = True
        End If
        If sini.Length > 0 Then
            Dim srg As New StreamReader(sini, System.Text.Encoding.Default)
            sLine = srg.ReadLine
            srg.Close()
            sList = (sLine & ";;;;;;;;;").Split(";"c)
            If boAlt Then
                sGed = sList(0) : sLog = sList(2)
                sGedDir = sList(1)
                ' The old layout keeps the flag in the first character of field 4. PadRight to
                ' length 1 turns an empty field into "0", so boHead becomes False.
                sFlags = sList(4).PadRight(1, "0"c)
                boHead = "1" = sFlags(0)
                Try
                    iAnzDefFiles = IIf(sList(3).Length > 0, sList(3), "10")
                Catch ex As Exception
                    iAnzDefFiles = 10
                End Try
            Else
                sGed = sList(3) : sLog = sList(8)
                sGedDir = sList(7)
                ' The new layout keeps a row of flag characters in field 1, with the header flag
                ' at index 10. Padding with '0' to eleven characters makes shorter strings read as
                ' False; for example "10" becomes "10000000000", whose index 10 is '0'.
                sFlags = sList(1).PadRight(11, "0"c)
                boHead = "1" = sFlags(10)
                Try
                    iAnzDefFiles = IIf(sList(9).Length > 0, sList(9), "10")
                Catch ex As Exception
                    iAnzDefFiles = 10
                End Try
            End If
            '-- Check der Anwendungen auf Existenz. Falls diese nicht existieren, existeirt auch keine Konfiguration
            If File.Exists(sGed) Then
                sGedTextEditor = sGed
            Else
                sGedTextEditor = ""
            End If

            If File.Exists(sLog) Then
                sLogTextEditor = sLog
            Else
                sLogTextEditor = sGedTextEditor
            End If

            If Directory.Exists(sGedDir) Then
                sBaseDir = sGedDir
            End If
        End If
    End Sub

    ''' <summary>
    ''' might not be needed anymore
    ''' </summary>
    ''' <param name="sIniDir">Projektdir/lng</param>
    ''' <param name="sAppDir">Exec-Dir</param>
    Public Shared Sub RenameGedSetting(sIniDir As String, sAppDir As String)
        ' Copies rather than renames, and never overwrites an existing BritetixSetting.ini.
        If File.Exists(sIniDir & "\GedSetting.ini") Then
            If Not File.Exists(sIniDir & "\BritetixSetting.ini") Then
                FileSystem.FileCopy(sIniDir & "\GedSetting.ini", sIniDir & "\BritetixSetting.ini")
            End If
        End If
        ' The application directory is handled independently of the project directory, so one call
        ' can create a copy in both.
        If File.Exists(sAppDir & "\GedSetting.ini") Then
            If Not File.Exists(sAppDir & "\BritetixSetting.ini") Then
                FileSystem.FileCopy(sAppDir & "\GedSetting.ini", sAppDir & "\BritetixSetting.ini")
            End If
        End If
    End Sub


    ''' <summary>
    ''' entnimmt die obigen Werte aus MapSetting.ini
    ''' </summary>
    ''' <param name="sIniDir">Projektdir/lng</param>
    ''' <param name="sAppDir">Exec-Dir</param>
    ''' <param name="sGedTextEditor">Editor f GED-Files</param>
    ''' <param name="sLogTextEditor">Editor f LOG-Files(vllt auch für GedOrg-Files)</param>
    ''' <param name="sBaseDir">Basis-DIR f GED-Files</param>
    ''' <param name="iAnzDefFiles">Anzahl der Standardnamen von  GED-Files</param>
    ''' <param name="sName">Chartname</param>
    Public Shared Sub GetBaseSettingMap(sIniDir As String, sAppDir As String,
                              ByRef sGedTextEditor As String,
                              ByRef sLogTextEditor As String,
                              ByRef sBaseDir As String,
                              ByRef iAnzDefFiles As Integer,
                              ByRef sName As String)
        ' Reads MapSetting.ini from sIniDir, else from sAppDir. The field layout is 0 GED editor,
        ' 1 base directory, 2 log editor, 3 count of default names and 4 chart name; iAnzDefFiles
        ' keeps the caller's value when no file exists.
        Dim sini As String = ""
        Dim sList() As String
        Dim sLine As String

        '-- default Werte
        sGedTextEditor = ""
        sLogTextEditor = ""
        sBaseDir = "C:\"
        sName = "Freeware"

        If File.Exists(sIniDir & "\MapSetting.ini") Then
            sini = sIniDir & "\MapSetting.ini"
        ElseIf File.Exists(sAppDir & "\MapSetting.ini") Then
            sini = sAppDir & "\MapSetting.ini"
        End If
        If sini.Length > 0 Then
            Dim srg As New StreamReader(sini, System.Text.Encoding.Default)
            sLine = srg.ReadLine
            srg.Close()
            ' Five extra semicolons give at least six fields, covering indices 0 to 4.
            sList = (sLine & ";;;;;").Split(";"c)

            If File.Exists(sList(0)) Then sGedTextEditor = sList(0)
            ' Unlike the editor paths, the base directory is not checked for existence; any value
            ' longer than one character is taken.
            If sList(1).Length > 1 Then sBaseDir = sList(1)
            If sList(2).Length > 1 AndAlso File.Exists(sList(2)) Then
                sLogTextEditor = sList(2)
            Else
                sLogTextEditor = sGedTextEditor
            End If
            Try
                ' Count parsing works as in GetBaseSetting: an empty field means 10, and
                ' non-numeric text throws and also ends as 10.
                iAnzDefFiles = IIf(sList(3).Length > 0, sList(3), "10")
            Catch ex As Exception
                iAnzDefFiles = 10
            End Try

            ' The chart name replaces the default only when it is longer than eight characters.
            If sList(4).Length > 8 Then sName = sList(4)

        End If

    End Sub

    ''' <summary>
    ''' zerlegt die Kommandozeile an Kommas
    ''' </summary>
    ''' <returns>Array mit Sub-Command-Line-Args</returns>
    Public Shared Function GetCommandLineArgs() As String()
        ' Command() gives the arguments after the executable name as one string. Splitting on
        ' commas turns "a,b" into two entries and an empty command line into one empty entry.
        Dim sSplit As String = ","
        Return Command().Split(sSplit.ToCharArray)
    End Function

    ''' <summary>
    ''' Iteration über den Header
    ''' </summary>
    ''' <param name="fina">Projekt-GED-Fina</param>
    ''' <param name="iCntLin">Zeilenanzahl, falls bisher nicht bekannt</param>
    ''' <param name="bCharSet">8 Bit -Definition</param>
    ''' <param name="sCharSet">CharacterSet</param>
    ''' <param name="sSourSys">Source-System</param>
    ''' <param name="bFC">FehlerCode/ReturnCode: 1=EmptyFile 2=wrong Head0, 3 wrong CS</param>
    ''' <param name="msgTit">MsgTitle f wrong Character Set</param>
    ''' <param name="msgTxt">MsgTxt f wrong Character Set</param>
    ''' <returns>true bei Fehler</returns>
    Public Shared Function GetHeadData_G(fina As String,
                                     ByRef iCntLin As Integer,
                                     ByRef bCharSet As Byte,
                                     ByRef sCharSet As String,
                                     ByRef sSourSys As String,
                                     ByRef bFC As Byte,
                                     msgTit As String, msgTxt As String) As Boolean
        ' Checks that the first line is "0 HEAD", then scans lines until the next level-0 record
        ' and derives the character set. The codes in bFC are 1 empty file, 2 first line not "0
        ' HEAD", 3 undefined set rejected by the user and 4 malformed line; any nonzero bFC makes
        ' the result True. Pass iCntLin as -1 to skip counting the file's lines.
        Dim retVal As Boolean
        Dim dsln, vers As String
        Dim srg As StreamReader
        vers = ""
        retVal = False
        bFC = 0
        sSourSys = ""
        sCharSet = ""
        ' 9 means no recognised CHAR value; it later triggers the prompt.
        bCharSet = 9 'undefined

        srg = New StreamReader(fina, System.Text.Encoding.Default)
        dsln = srg.ReadLine
        If dsln Is Nothing Then
            bFC = 1 'empty file
        ElseIf Not dsln.StartsWith("0 HEAD") Then
            bFC = 2  'wrong gedcom start
        End If
        If bFC = 0 Then
            dsln = srg.ReadLine
            Do While dsln IsNot Nothing
                dsln = dsln.Trim()
                If dsln.Length = 0 Then GoTo nextln
                ' Like "# *" requires a single digit, a space, then anything. "1 SOUR x" passes,
                ' while "10 NOTE" or a line without a level sets code 4 and stops the scan.
                If Not dsln Like "# *" Then
                    bFC = 4
                    Exit Do
                End If
                ' A level-0 line marks the end of the header.
                If dsln.StartsWith("0") Then
                    Exit Do
                ElseIf dsln.StartsWith("1 GEDC") Then
                    ' The version is expected on the line directly after "1 GEDC"; any 7.x version
                    ' is recorded as "7".
                    dsln = srg.ReadLine
                    If dsln.StartsWith("2 VERS") Then
                        If GetMerkmal(dsln).StartsWith("7.") Then vers = "7"
                    End If
                ElseIf dsln.StartsWith("1 SOUR ") Then
                    '1 SOUR MacFamilyTree
                    sSourSys = dsln.Substring(7).Trim
                ElseIf dsln.StartsWith("1 CHAR") Then
                    '1 CHAR ANSEL
                    sCharSet = GetMerkmal(dsln.Trim.ToUpper)
                    ' Recognised names map to codes 0 to 3. Any other name leaves 9, and sCharSet
                    ' keeps that name so the prompt can show it.
                    Select Case sCharSet
                        Case "ASCII"
                            bCharSet = 3
                        Case "ANSEL"
                            bCharSet = 2
                        Case "ANSI"
                            bCharSet = 1
                        Case "UTF-8"
                            bCharSet = 0
                    End Select
                End If
nextln:
                dsln = srg.ReadLine
            Loop
            srg.Close()
            If bFC = 0 Then
                ' GEDCOM 7 overrides whatever the CHAR line said.
                If vers = "7" Then
                    bCharSet = 0
                    sCharSet = "UTF-8"
                End If
                'bei Ahndenforscher- File, welches als ANSEL aus Ohana kam bzw so erzeugt wurde
                If sSourSys.ToLower = "ahnenforscher" Then
                    If bCharSet = 2 Then
                        bCharSet = 1
                        sCharSet = "ANSI"
                    End If
                End If
                ' ASCII is handled as ANSI, although sCharSet still reads "ASCII".
                If bCharSet = 3 Then 'ASCII als ANSI
                    bCharSet = 1
                ElseIf bCharSet = 9 Then 'undefined
                    ' The default button is No. Answering No aborts with code 3; Yes infers the
                    ' set from the file, giving 0 when a UTF-8 byte order mark is present and 1
                    ' otherwise.
                    If MessageBox.Show(InsDat(msgTxt, sCharSet, "", "", ""), msgTit, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        retVal = True
                        bFC = 3
                        GoTo schluss
                    Else
                        bCharSet = CByte(IIf(IsBom_Utf8(fina), 0, 1))
                    End If
                End If
            End If
        Else
            ' The first line failed, so the reader is closed before the error is reported.
            srg.Close()
        End If

        If bFC > 0 Then 'error
            retVal = True
            GoTo schluss
        End If

        ' Only an ANSEL header has its source name converted, through ANSI into UTF-8.
        Select Case bCharSet
            Case 2
                sSourSys = Ansi2Utf8(Ansel2Ansi(sSourSys, 1)) 'on error defaultchar=1
        End Select

        ' Any value of 0 or more triggers a full line count; -1 or less leaves iCntLin unchanged.
        If iCntLin > -1 Then
            iCntLin = GetLinesOfFile(fina)
        End If
schluss:
        Return retVal

    End Function

    ''' <summary>
    ''' Iteration über den Header
    ''' </summary>
    ''' <param name="fina">Projekt-GED-Fina</param>
    ''' <param name="iCntLin">Zeilenanzahl, falls bisher nicht bekannt</param>
    ''' <param name="bCharSet">8 Bit -Definition</param>
    ''' <param name="sCharSet">CharacterSet</param>
    ''' <param name="sSourSys">Source-System</param>
    ''' <param name="bFC">FehlerCode/ReturnCode: 1=EmptyFile 2=wrong Head0, 3 wrong CS</param>
    ''' <param name="msgTit">MsgTitle f wrong Character Set</param>
    ''' <param name="msgTxt">MsgTxt f wrong Character Set</param>
    ''' <returns>true bei Fehler</returns>
    Public Shared Function GetHeadData_G7(fina As String,
                                     ByRef iCntLin As Integer,
                                     ByRef bCharSet As Byte,
                                     ByRef sCharSet As String,
                                     ByRef sSourSys As String,
                                     ByRef bFC As Byte,
                                     ByVal msgTit As String, ByVal msgTxt As String,
                                     ByRef sVers As String) As Boolean
        ' Performs the same checks and returns the same codes as GetHeadData_G, and also reports
        ' the GEDCOM version in sVers. sVers is "0" when no VERS line follows "1 GEDC", "7" for
        ' any 7.x, and otherwise the value as read.
        Dim retVal As Boolean
        Dim dsln As String
        Dim srg As StreamReader
        retVal = False
        bFC = 0
        sSourSys = ""
        sCharSet = ""
        bCharSet = 9 'undefined
        sVers = "0"

        srg = New StreamReader(fina, System.Text.Encoding.Default)
        dsln = srg.ReadLine
        If dsln Is Nothing Then
            bFC = 1 'empty file
        ElseIf Not dsln.StartsWith("0 HEAD") Then
            bFC = 2  'wrong gedcom start
        End If
        If bFC = 0 Then
            dsln = srg.ReadLine
            Do While dsln IsNot Nothing
                dsln = dsln.Trim()
                If dsln.Length = 0 Then GoTo nextln
                If Not dsln Like "# *" Then
                    bFC = 4
                    Exit Do
                End If
                If dsln.StartsWith("0") Then
                    Exit Do
                ElseIf dsln.StartsWith("1 GEDC") Then
                    dsln = srg.ReadLine
                    If dsln.StartsWith("2 VERS") Then
                        ' Versions other than 7.x are returned as read, for example "5.5.1".
                        sVers = GetMerkmal(dsln)
                        If sVers.StartsWith("7.") Then sVers = "7"
                    End If
                ElseIf dsln.StartsWith("1 SOUR ") Then
                    '1 SOUR MacFamilyTree
                    sSourSys = dsln.Substring(7).Trim
                ElseIf dsln.StartsWith("1 CHAR") Then
                    '1 CHAR ANSEL
                    sCharSet = GetMerkmal(dsln.Trim.ToUpper)
                    Select Case sCharSet
                        Case "ASCII"
                            bCharSet = 3
                        Case "ANSEL"
                            bCharSet = 2
                        Case "ANSI"
                            bCharSet = 1
                        Case "UTF-8"
                            bCharSet = 0
                    End Select
                End If
nextln:
                dsln = srg.ReadLine
            Loop
            srg.Close()
            If bFC = 0 Then
                ' Version 7 forces UTF-8 regardless of the CHAR line.
                If sVers = "7" Then
                    bCharSet = 0
                    sCharSet = "UTF-8"
                End If
                'bei Ahndenforscher- File, welches als ANSEL aus Ohana kam bzw so erzeugt wurde
                If sSourSys.ToLower = "ahnenforscher" Then
                    If bCharSet = 2 Then
                        bCharSet = 1
                        sCharSet = "ANSI"
                    End If
                End If
                If bCharSet = 3 Then 'ASCII als ANSI
                    bCharSet = 1
                ElseIf bCharSet = 9 Then 'undefined
                    ' The default button is No. No aborts with code 3, and Yes picks 0 or 1 from
                    ' the byte order mark check.
                    If MessageBox.Show(InsDat(msgTxt, sCharSet, "", "", ""), msgTit, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        retVal = True
                        bFC = 3
                        GoTo schluss
                    Else
                        bCharSet = CByte(IIf(IsBom_Utf8(fina), 0, 1))
                    End If
                End If
            End If
        Else
            srg.Close()
        End If

        If bFC > 0 Then 'error
            retVal = True
            GoTo schluss
        End If

        Select Case bCharSet
            Case 2
                sSourSys = Ansi2Utf8(Ansel2Ansi(sSourSys, 1)) 'on error defaultchar=1
        End Select

        If iCntLin > -1 Then
            iCntLin = GetLinesOfFile(fina)
        End If
schluss:
        Return retVal

    End Function

    ''' <summary>
    ''' finds out whether file is in UTF-8-Format
    ''' </summary>
    ''' <param name="path">file for check</param>
    ''' <returns>true if utf-8 </returns>
    Public Shared Function IsBom_Utf8(ByVal path As String) As Boolean
        ' Reads up to four bytes and checks the first three for the UTF-8 byte order mark EF BB
        ' BF. A file shorter than three bytes leaves zeros in the buffer and gives False.
        ' FileShare.Read lets other readers keep the file open meanwhile.
        Dim reader As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.Read)
        Dim ret As Boolean = False
        If reader.CanSeek Then
            Dim bom(3) As Byte
            reader.Read(bom, 0, 4)
            If bom(0) = &HEF AndAlso bom(1) = &HBB AndAlso bom(2) = &HBF Then
                ret = True
            End If
            reader.Seek(0, SeekOrigin.Begin)
        End If
        reader.Close()
        Return ret
    End Function

    ''' <summary>
    ''' Iteration über den GED-Header
    ''' </summary>
    ''' <param name="fina">Projekt-GED-Fina</param>
    ''' <param name="bCharSet">8 Bit -Definition</param>
    ''' <param name="sCharSet">Zusatz</param>
    Public Shared Sub GetHeadData(fina As String, ByRef bCharSet As Byte, ByRef sCharSet As String, ByRef sSourSys As String)
        ' A lighter header scan with no validation and no prompt. It skips the first line
        ' unchecked and stops at the first CHAR line or the next level-0 line, leaving bCharSet at
        ' 9 if no recognised set is found. Because the scan ends at CHAR, a SOUR line after it is
        ' not read, and the source-based ANSEL change applies only when SOUR comes first.
        Dim srg As StreamReader
        Dim dsln, vers As String

        vers = ""
        bCharSet = 9 'undefined
        sCharSet = ""
        sSourSys = ""
        srg = New StreamReader(fina, System.Text.Encoding.Default)
        srg.ReadLine() ' hier darf nichts falsches stehen
        dsln = srg.ReadLine
        Do While dsln IsNot Nothing
            dsln = dsln.Trim()
            If dsln.Length = 0 Then GoTo nextln
            If dsln.StartsWith("0") Then
                Exit Do
            ElseIf dsln.StartsWith("1 GEDC") Then
                dsln = srg.ReadLine
                If dsln.StartsWith("2 VERS") Then
                    ' UTF-8 is set at once; the check after the loop sets it again, because a
                    ' later CHAR line would otherwise overwrite it.
                    If GetMerkmal(dsln).StartsWith("7.") Then
                        vers = "7"
                        bCharSet = 0
                        sCharSet = "UTF-8"
                    End If
                End If
            ElseIf dsln.StartsWith("1 SOUR ") Then
                sSourSys = dsln.Substring(7).Trim
            ElseIf dsln.StartsWith("1 CHAR") Then
                sCharSet = GetMerkmal(dsln.Trim.ToUpper)
                Select Case sCharSet
                    ' Unlike GetHeadData_G, ASCII keeps code 3 here and unknown names cause no
                    ' prompt.
                    Case "ASCII"
                        bCharSet = 3
                    Case "ANSEL"
                        bCharSet = 2
                    Case "ANSI"
                        bCharSet = 1
                    Case "UTF-8"
                        bCharSet = 0
                End Select
                If sSourSys.ToLower = "ahnenforscher" Then
                    If bCharSet = 2 Then
                        bCharSet = 1
                        sCharSet = "ANSI"
                    End If
                End If
                ' The scan ends right after the CHAR line.
                Exit Do
            End If
nextln:
            dsln = srg.ReadLine
        Loop
        srg.Close()
        If vers = "7" Then 'ÜBERSCHREIBT VORHERIGE
            bCharSet = 0
            sCharSet = "UTF-8"
        End If
    End Sub

    ''' <summary>
    ''' Iteration über den GED-Header
    ''' </summary>
    ''' <param name="fina">Projekt-GED-Fina</param>
    ''' <param name="bCharSet">8 Bit -Definition</param>
    ''' <param name="sCharSet">Zusatz</param>
    ''' <param name="sSourSys">Source-Program-ID</param>
    ''' <param name="sVers">GEDC-VERS</param>
    Public Shared Sub GetHeadData7(fina As String, ByRef bCharSet As Byte, ByRef sCharSet As String,
                            ByRef sSourSys As String, ByRef sVers As String)
        ' Runs the same scan as GetHeadData but reports only the first character of the version:
        ' "7.0" gives "7" and "5.5.1" gives "5", and sVers stays empty when no VERS line is found.
        Dim srg As StreamReader
        Dim dsln As String

        bCharSet = 9 'undefined
        sCharSet = ""
        sSourSys = ""
        sVers = ""
        srg = New StreamReader(fina, System.Text.Encoding.Default)
        srg.ReadLine() ' hier darf nichts falsches stehen
        dsln = srg.ReadLine
        Do While dsln IsNot Nothing
            dsln = dsln.Trim()
            If dsln.Length = 0 Then GoTo nextln
            If dsln.StartsWith("0") Then
                Exit Do
            ElseIf dsln.StartsWith("1 GEDC") Then
                dsln = srg.ReadLine
                If dsln.StartsWith("2 VERS") Then
                    ' Indexing the returned string takes one Char, which becomes a one-character
                    ' string on assignment.
                    sVers = GetMerkmal(dsln)(0)
                End If
            ElseIf dsln.StartsWith("1 SOUR ") Then
                sSourSys = dsln.Substring(7).Trim
            ElseIf dsln.StartsWith("1 CHAR") Then
                sCharSet = GetMerkmal(dsln.Trim.ToUpper)
                Select Case sCharSet
                    Case "ASCII"
                        bCharSet = 3
                    Case "ANSEL"
                        bCharSet = 2
                    Case "ANSI"
                        bCharSet = 1
                    Case "UTF-8"
                        bCharSet = 0
                End Select
                If sSourSys.ToLower = "ahnenforscher" Then
                    If bCharSet = 2 Then
                        bCharSet = 1
                        sCharSet = "ANSI"
                    End If
                End If
                Exit Do
            End If
nextln:
            dsln = srg.ReadLine
        Loop
        srg.Close()
        If sVers = "7" Then 'ÜBERSCHREIBT VORHERIGE
            bCharSet = 0
            sCharSet = "UTF-8"
        End If
    End Sub

    ''' <summary>
    ''' entnimmt die obigen Werte für GenFiles 
    ''' </summary>
    ''' <param name="ProjectLngDir">lng-/hlp-Dir im Entwicklerprojekt</param>
    Public Shared Sub GetProjectDirs(ByRef ProjectAppDir As String, ByRef ProjectLngDir As String)
        ' Returns fixed development paths instead of reading any setting; the language directory
        ' always lies under the application directory.
        ProjectAppDir = "C:\DatVS\VS 2015\Projects"
        ProjectLngDir = ProjectAppDir & "\BasisFiles\lng"

    End Sub

    ''' <summary>
    ''' add Info-Texts after head or not at all
    ''' </summary>
    ''' <param name="aTxt">ArrayText, to be modified</param>
    ''' <param name="sMsg1">Info 1</param>
    ''' <param name="sMsg2">Info 2</param>
    Public Shared Sub HeaderAddInfoA(ByRef aTxt As ArrayList, sMsg1 As String, sMsg2 As String)
        ' Rebuilds aTxt from a copy. After each "1 NOTE" line and the "2 CONT"/"2 CONC" lines that
        ' follow it, it inserts a "2 CONT" line with sMsg1 plus today's short date and another
        ' with sMsg2. Example: HEAD, "1 NOTE a", "2 CONT b", "1 SOUR x" becomes HEAD, "1 NOTE a",
        ' "2 CONT b", the two new lines, "1 SOUR x". If there is no "1 NOTE", a new NOTE with one
        ' CONT line is appended at the end.
        Dim iTxt As New ArrayList
        Dim i As Integer = 0
        Dim iCntLin As Integer = aTxt.Count
        Dim found As Boolean = True
        iTxt = CType(aTxt.Clone(), ArrayList)
        aTxt.Clear()
        Do While i < iCntLin
            aTxt.Add(iTxt(i))
            If iTxt(i).ToString.StartsWith("1 NOTE") Then
                ' The bound i < iCntLin - 1 keeps the look-ahead at i + 1 inside the list.
                Do While i < iCntLin - 1
                    If Not iTxt(i + 1).ToString.StartsWith("2 CON") Then Exit Do
                    i += 1
                    aTxt.Add(iTxt(i))
                Loop
                found = False
                ' The date uses the current culture's short date pattern ("d").
                aTxt.Add("2 CONT " & sMsg1 & DateTime.Now.ToString("d"))
                aTxt.Add("2 CONT " & sMsg2)
            End If
            i += 1
        Loop
        If found Then
            aTxt.Add("1 NOTE " & sMsg1 & DateTime.Now.ToString("d"))
            aTxt.Add("2 CONT " & sMsg2)
        End If
    End Sub

    ''' <summary>
    ''' add Info-Texts after head or not at all
    ''' </summary>
    ''' <param name="sTxt">ArrayText, to be modified</param>
    ''' <param name="j">index of last head-line </param>
    ''' <param name="sMsg1">Info 1</param>
    ''' <param name="sMsg2">Info 2</param>
    ''' <returns>the number of lines added: two for each header NOTE, or two for the new NOTE</returns>
    Public Shared Function HeaderAddInfoS(ByRef sTxt() As String, j As Integer, sMsg1 As String, sMsg2 As String) As Integer

        ' Only the lines before index j count as header. Its notes get the dated lines, and
        ' everything from j onward is copied after them unchanged.
        Dim iTxt() As String
        Dim i As Integer = 0
        Dim k As Integer = 0
        Dim found As Boolean = True
        iTxt = CType(sTxt.Clone(), String())
        Dim nNote As Integer = 0
        For m As Integer = 0 To j - 1
            If iTxt(m).StartsWith("1 NOTE") Then nNote += 1
        Next
        ' The new size is the larger of the old length and j, plus two lines per header note, or
        ' two for a new note when there is none. Example: length 5, j 3 and one NOTE at 1 with a
        ' CONT at 2 give upper bound 6, i.e. seven entries.
        ReDim Preserve sTxt(Math.Max(iTxt.Length, j) - 1 + 2 * Math.Max(nNote, 1)) ' anlegen fals noWriteHead
        ' i indexes the copy and k the output; k runs two ahead of i for each note handled.
        Do While i < j
            sTxt(k) = iTxt(i)
            If iTxt(i).StartsWith("1 NOTE") Then
                ' i < j - 1 keeps the continuation scan inside the header.
                Do While i < j - 1
                    If Not iTxt(i + 1).StartsWith("2 CON") Then Exit Do
                    i += 1
                    k += 1
                    sTxt(k) = iTxt(i)
                Loop
                found = False
                sTxt(k + 1) = "2 CONT " & sMsg1 & DateTime.Now.ToString("d")
                k += 2
                sTxt(k) = "2 CONT " & sMsg2
            End If
            i += 1
            k += 1
        Loop
        If found Then
            ' With no header note, the new NOTE is placed directly after the header and before the
            ' body.
            sTxt(k) = "1 NOTE " & sMsg1 & DateTime.Now.ToString("d")
            sTxt(k + 1) = "2 CONT " & sMsg2
            k += 2
        End If
        For m As Integer = j To iTxt.Length - 1
            sTxt(k) = iTxt(m)
            k += 1
        Next
        Return 2 * Math.Max(nNote, 1)
    End Function

    ''' <summary>
    ''' Estimates the remaining milliseconds from progress, with startTick on the same scale as
    ''' DateTime.Now.Ticks / 10000 and iNr of iAnz items done. The total is elapsed time divided by
    ''' the completed fraction, and the result is the total minus elapsed, never below 0. Example:
    ''' 30 000 ms elapsed at 25 of 100 gives 120 000 − 30 000 = 90 000. iNr must be above zero,
    ''' because a zero fraction makes the quotient infinite and CLng throws.
    ''' </summary>
    Public Shared Function CalcRemainingTime(startTick As Long, iNr As Integer, iAnz As Integer) As Long
        Dim ms_elapsed = CLng(DateTime.Now.Ticks / 10000) - startTick
        Return Math.Max(CLng(ms_elapsed / (iNr / iAnz)) - ms_elapsed, 0)
    End Function

End Class
End Namespace
