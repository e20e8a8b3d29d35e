' Start, profile file (.ogp) in and out, standard-tag lists, extra-tag lists, list file and
' house-name explanations of FrmGedcom. OFB.exe reads the .ogp (010 GedEin.vb TransOgpData).
Partial Public Class FrmGedcom

    Private sHomeP As String = ""                       'Internet-Homepage

    ''' <summary>
    ''' Start-up order matters: the folders are set first because GetLngData and the ini and
    ''' homepage reads below use them; the tag arrays are sized before the language data fills them.
    ''' The profile is read only after InitProfile. MskOld then records the loaded form state as the
    ''' baseline, which is taken again after each later load or save.
    ''' </summary>
    Private Sub FrmGedcom_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)
        sAppDir = Application.ExecutablePath
        ' Cuts the executable name at the last "\" or "/", for example
        ' "C:\Prog\OfbGedcomProfil.exe" becomes "C:\Prog".
        sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny("\/"))
        ' These two language file names are handed to DefineDirs_Lng together with the project and
        ' user folders.
        sOfbLng = {"ofb-de.lng", "ofbout-de.lng"}
        Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sOfbIniDir, sLngDir, boIniUsrDir, sOfbLng)
        ' Unknown keys of the language file are reported only in the development environment.
        boLngMsg = sAppDir.StartsWith(ProjectAppDir)
        ' sBaseDir is the start folder of the open and save dialogs while no profile file is
        ' known. The project input folder is used in the development environment or when both
        ' project folders exist; otherwise the ini folder is used.
        sBaseDir = If(boLngMsg OrElse (Directory.Exists(sProjEinDir) AndAlso Directory.Exists(ProjectAppDir)), sProjEinDir, sOfbIniDir)
        ' [ArraysG] fills the tag arrays up to these sizes (String2Arr without boVari keeps the size).
        ReDim sIattrO(14), sIevenO(17), sFevenO(13), sLevenO(5)
        GetLngData()
        ' The group sizes are taken once, after the language data is loaded. FillArrStd pads or
        ' cuts every saved 0/1 string to these lengths. CByte throws an OverflowException for a
        ' group of more than 255 entries.
        bIattr = CByte(sIattr.Length) : bIeven = CByte(sIeven.Length) : bFeven = CByte(sFeven.Length) : bLeven = CByte(sLeven.Length)
        ' sStdTagSel has one slot per standard group, 0 to 3, in the order attributes, events,
        ' family events, LDS.
        ReDim sStdTagSel(3), MskOld(MskMax), MskNew(MskMax)
        sIniFile = sOfbIniDir & "\OfbGedcomProfil.ini"
        ' sListTxtEdit is passed here and is later used by CmdEditDef_Click as the editor for the
        ' list file.
        Base.GetBaseSetting(sOfbIniDir, sAppDir, "", sListTxtEdit, "", 0)
        ' Only the first line of Homepage.txt in the language folder is kept.
        sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")
        lblVersion.Text = "Version: " & PgmVers
        ' Month + 100 * Year gives year*100+month; once xDat is not above it the version has expired.
        If xDat <= Month(Now) + 100 * Year(Now) Then
            ' End stops the program at once, so the form is never shown with an expired version.
            MessageBox.Show(Base.InsDat(lMb(15), Me.Text, "", "", ""), lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End
        End If
        ' The form gets a starting state here, which stays in place when no profile is named or
        ' the named file is refused.
        InitProfile()
        ' Start with the last profile named in the ini file.
        sOgpFile = Base.Get1LineIniFile(sIniFile, sAppDir & "\OfbGedcomProfil.ini", True)
        txtGedProDatei.Text = Base.BuildShortPath(sOgpFile, txtGedProDatei.Width, txtGedProDatei.Font)
        ' The list file name is rebuilt after every change of sOgpFile, so ListOgp and
        ' CmdDelDef_Click always refer to the list of the current profile.
        BuildListFiNa()
        If sOgpFile.Length > 0 Then
            ReadOgpData()
        Else
            WriteTss(Messages(2))
        End If
        TransMaskOgpData(MskOld)
    End Sub

    ''' <summary>
    ''' The open dialog starts at the current profile when that file still exists, and otherwise at
    ''' sBaseDir. MskOld is taken again after both OK and Cancel.
    ''' </summary>
    Private Sub CmdGedProLade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGedProLade.Click
        ' True from Check4Save keeps the current profile (conflicting parent/child labels).
        If Check4Save() Then Exit Sub
        If sOgpFile.Length > 0 AndAlso File.Exists(sOgpFile) Then
            fileLade.FileName = sOgpFile
            fileLade.InitialDirectory = Path.GetDirectoryName(sOgpFile)
        Else
            fileLade.FileName = ""
            fileLade.InitialDirectory = sBaseDir
        End If
        ' The load dialog and the save dialog in GedProSpeicher use the same filter text from the
        ' language data.
        fileLade.Filter = lFd(4)
        If fileLade.ShowDialog = DialogResult.OK Then
            sOgpFile = fileLade.FileName
            txtGedProDatei.Text = Base.BuildShortPath(sOgpFile, txtGedProDatei.Width, txtGedProDatei.Font)
            BuildListFiNa()
            ReadOgpData()
        Else
            WriteTss(lMb(26))
        End If
        TransMaskOgpData(MskOld)
    End Sub

    ''' <summary>
    ''' Reads the profile sOgpFile: "//" lines are comments, the first one ends with the version
    ''' that wrote the file. Files before sOldVers are refused; a file not saved for iDaysSave days
    ''' is written again in the current form.
    ''' </summary>
    Private Sub ReadOgpData()
        Dim sLin As String, sKey As String = "", sTxt As String = ""
        ' This is decided before reading. When it is true, PutOgpData rewrites the file at the
        ' end, after every key has reached the form.
        Dim boSave As Boolean = Base.IsLastSaveOlderThan(iDaysSave, sOgpFile)
        boOgpErr = False
        oFiR = New StreamReader(sOgpFile, System.Text.Encoding.UTF8)
        sLin = oFiR.ReadLine
        ' A file is refused when it is empty, when it has no leading "//", or when its version
        ' token is lower than sOldVers. The token is the text after the last space of the first
        ' line, padded to 5 characters and compared as a string. For example, "// ..., Version
        ' 1.4" gives "1.4  ", which is below a sOldVers of "1.5.0". A line without a space gives
        ' the whole line as the token.
        If sLin Is Nothing OrElse Not sLin.StartsWith("//") OrElse sOldVers > sLin.Substring(1 + sLin.LastIndexOf(" ")).PadRight(5) Then
            ' On refusal boOgpErr is left True, and the form keeps its current values because no
            ' key has been read.
            oFiR.Close()
            boOgpErr = True
            WriteTss("!" & Base.InsDat(lMb(3), sOgpFile, "", "", ""))
            MessageBox.Show(Base.InsDat(lMb(3), sOgpFile, "", "", ""), Base.InsDat(lMb(21), "ogp", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The loop starts again with the first line; it is skipped like every other "//" line, and
        ' so are empty lines.
        Do While sLin IsNot Nothing
            If sLin.Length > 0 AndAlso Not sLin.StartsWith("//") Then
                ' The line is split at "=" into sKey and sTxt, so "grpOccuMeth=10" gives the key
                ' "grpOccuMeth" and the text "10".
                Base.SplitNameText(sKey, sTxt, sLin, "="c)
                ' Only the four standard-tag keys begin with "Std". Keys such as "grpStdDef" begin
                ' with "grp" and go to TransOgpData.
                If sKey.StartsWith("Std") Then
                    TransOgpDataArr(sKey, sTxt, sStdTagSel)
                Else
                    TransOgpData(sKey, sTxt)
                End If
            End If
            sLin = oFiR.ReadLine
        Loop
        oFiR.Close()
        ' The form status is set once, after all keys have been read, so it reflects the whole
        ' profile.
        SetFrmStatus()
        ' Rewriting brings old files to the current layout; PutOgpData keeps the previous file as
        ' .bak.
        If boSave Then PutOgpData()
        WriteTss(Base.InsDat(Messages(1), sOgpFile, "", "", ""))
    End Sub

    ''' <summary>
    ''' Standard-tag selection of one group: "1" at position i puts tag i of the group's array into
    ''' the selected list, "0" (or a missing position) into the available list.
    ''' </summary>
    Private Sub TransOgpDataArr(ByVal s As String, ByVal u As String, ByRef arr() As String)
        Select Case s
            ' The raw text is stored first, and FillArrStd then replaces sStdTagSel(typ) with the
            ' padded or cut form. Because arr is sStdTagSel here, the stored value ends up at
            ' exactly the group length.
            Case "StdIattr" : arr(0) = u : FillArrStd(sIattr, bIattr, 0, u)
            Case "StdIeven" : arr(1) = u : FillArrStd(sIeven, bIeven, 1, u)
            Case "StdFeven" : arr(2) = u : FillArrStd(sFeven, bFeven, 2, u)
            Case "StdLeven" : arr(3) = u : FillArrStd(sLeven, bLeven, 3, u)
            Case Else
                ' An unknown "Std" key only raises a warning; ReadOgpData goes on with the next
                ' line.
                MessageBox.Show(Base.InsDat(lMb(12), s, "", "", ""), Base.InsDat(lMb(17), "ogp", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
    End Sub

    ''' <summary>
    ''' Fills the available and selected list of group typ (0 attributes, 1 events, 2 family events,
    ''' 3 LDS) from the tag array: entries "TAG;Name" are shown as "TAG = Name".
    ''' </summary>
    Private Sub FillArrStd(ByVal arr() As String, ByVal len As Integer, ByVal typ As Integer, ByVal sel As String)
        ' The array literal maps typ to its pair of lists; a typ outside 0 to 3 throws
        ' IndexOutOfRangeException.
        Dim lstAva As ListBox = {lstIattrAva, lstIevenAva, lstFevenAva, lstLevenAva}(typ)
        Dim lstSel As ListBox = {lstIattrSel, lstIevenSel, lstFevenSel, lstLevenSel}(typ)
        ' Examples with a length of 6: "101" becomes "101000", so the missing tags go to the
        ' available list; "1010111" is cut to "101011".
        sel = sel.PadRight(len, "0"c)
        sStdTagSel(typ) = sel.Substring(0, len)
        lstAva.Items.Clear()
        lstSel.Items.Clear()
        For i As Integer = 0 To len - 1
            ' The replacement is written back into the shared tag array, so the array and both
            ' lists hold the same display text afterwards.
            arr(i) = arr(i).Replace(";", sTrT)
            ' The Char at position i is compared with "1"; any other character, "0" included,
            ' sends the tag to the available list.
            If "1" = sel(i) Then
                lstSel.Items.Add(arr(i))
            Else
                lstAva.Items.Add(arr(i))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Extra level-1 tags of list typ: "TAG;Name;TAG;Name;..." (as Lst2StringAdd1 writes it) become
    ''' the entries "TAG = Name"; pairs with an empty tag are left out.
    ''' </summary>
    Private Sub FillArrAdd1(ByVal u As String, ByVal typ As Integer)
        ' The list order matches the keys Tag1AddIattr to Tag1AddSour in TransMaskOgpData, so typ
        ' 0 to 5 must follow that order.
        FillLstAdd({lstAdd1Iat, lstAdd1Iev, lstAdd1F, lstAdd1N, lstAdd1R, lstAdd1S}(typ), u)
    End Sub

    ''' <summary>
    ''' Like FillArrAdd1, but for the six level-2 lists in the order of the keys Tag2AddStd to
    ''' Tag2AddSpec.
    ''' </summary>
    Private Sub FillArrAdd2(ByVal u As String, ByVal typ As Integer)
        FillLstAdd({lstAdd2Std, lstAdd2Name, lstAdd2BCDB, lstAdd2MD, lstAdd2Add1, lstAdd2Spec}(typ), u)
    End Sub

    Private Sub FillLstAdd(ByVal lst As ListBox, ByVal u As String)
        ' The added ";" keeps the split even-sized for an input with complete pairs. For example,
        ' "BIRT;Birth" gives "BIRT", "Birth" and "", and the loop stops at index 0. An empty u
        ' gives two empty parts, and the list stays empty.
        Dim f() As String = (u & ";").Split(";"c)
        lst.Items.Clear()
        For i As Integer = 0 To f.Length - 2 Step 2
            ' A list takes at most 8 entries; pairs beyond that are dropped without a message.
            If f(i).Trim.Length > 0 AndAlso lst.Items.Count < 8 Then lst.Items.Add(f(i).Trim & sTrT & f(i + 1).Trim)
        Next
    End Sub

    Private Sub CmdGedProSpeicher_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGedProSpeicher.Click
        ' When CheckElKiBez returns True, nothing is written and the profile file stays as it was.
        If CheckElKiBez() Then
            WriteTss(lMb(26))
            MessageBox.Show(Messages(39), Messages(38), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        GedProSpeicher()
    End Sub

    ''' <summary>
    ''' Asks for the file name and writes the profile; MskOld is taken again only after a write.
    ''' </summary>
    Private Sub GedProSpeicher()
        ' The status line is cleared first, so only the result of this save is shown.
        WriteTss("")
        If sOgpFile.Length > 0 Then
            fileSave.FileName = sOgpFile
            fileSave.InitialDirectory = Path.GetDirectoryName(sOgpFile)
        Else
            fileSave.FileName = ""
            fileSave.InitialDirectory = sBaseDir
        End If
        fileSave.Filter = lFd(4)
        Try
            If fileSave.ShowDialog = DialogResult.OK Then
                ' When CheckPgmFolder returns True, the chosen folder is refused; sOgpFile and the
                ' shown path are not changed.
                If Base.CheckPgmFolder(fileSave.FileName, sAppDir, lMb(87), lMb(10)) Then
                    WriteTss(Base.InsDat(lMb(88), Path.GetDirectoryName(fileSave.FileName), "", "", ""))
                    Exit Sub
                End If
                ' sOgpFile and the list name must point to the new file before PutOgpData, which
                ' writes to sOgpFile. If the write fails, both already name the new file.
                sOgpFile = fileSave.FileName
                txtGedProDatei.Text = Base.BuildShortPath(sOgpFile, txtGedProDatei.Width, txtGedProDatei.Font)
                BuildListFiNa()
                PutOgpData()
                TransMaskOgpData(MskOld)
            Else
                WriteTss(lMb(26))
            End If
        Catch ex As Exception
            WriteTss("!" & Base.InsDat(lMb(6), "GedProSpeicher", "PutOgpData", "", ""))
            MessageBox.Show(Base.InsDat(lMb(6), "GedProSpeicher", "PutOgpData", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes sOgpFile (UTF-8, the old file kept as .bak): two comment lines, the first ending
    ''' with the version, then the 56 "Name=value" lines of TransMaskOgpData.
    ''' </summary>
    Private Sub PutOgpData()
        ' This runs before the form is read into MskNew, so any change it makes to the
        ' special-group fields is what gets written.
        CheckSpGpDefinitions()
        TransMaskOgpData(MskNew)
        ' The backup is taken before the StreamWriter opens, because opening without append
        ' empties the old file.
        Base.Copy2Bak(sOgpFile)
        oFiW = New StreamWriter(sOgpFile, False, System.Text.Encoding.UTF8)
        ' The line ends with " Version " and the program version; this is the token ReadOgpData
        ' compares against sOldVers.
        oFiW.WriteLine("// " & Messages(0) & ", Version " & PgmVers)
        oFiW.WriteLine("// " & Base.InsDat(lMb(16), PgmName, "", "", ""))
        For i As Integer = 0 To MskMax
            oFiW.WriteLine(MskNew(i))
        Next
        oFiW.Close()
        WriteTss(lMb(29))
    End Sub

    ''' <summary>
    ''' Turns the flags into digits in argument order, for example F(True, False, True) gives "101";
    ''' no argument gives "".
    ''' </summary>
    Private Shared Function F(ParamArray bo() As Boolean) As String
        Dim s As String = ""
        For Each b As Boolean In bo
            s &= If(b, "1", "0")
        Next
        Return s
    End Function

    ''' <summary>
    ''' Form -> "Name=value" lines. The order is the order OFB.exe needs: grpSpezDefN first and
    ''' each method group right before its text line.
    ''' </summary>
    Private Sub TransMaskOgpData(ByRef Arr() As String)
        ' clb and idx are parallel arrays of 69 entries: digit i of sSkip tells whether item
        ' idx(i) of clb(i) is checked. For example, digit 0 is item 0 of clbName, and digit 3 is
        ' item 5 of clbSour. Reordering either array changes the meaning of saved files.
        Dim clb() As CheckedListBox = {clbName, clbName, clbSour, clbSour, clbSour, clbSour, clbSour, clbStdGp, clbStdGp, clbStdGp,
            clbStdGp, clbName, clbName, clbBCDBMD, clbBCDBMD, clbBCDBMD, clbBCDBMD, clbIndFam, clbIndFam, clbSour,
            clbNote, clbStdGp, clbBCDBMD, clbPlac, clbPlac, clbSour, clbSour, clbSour, clbNote, clbRepo,
            clbRepo, clbRepo, clbRepo, clbObje, clbObje, clbObje, clbBCDBMD, clbStdGp, clbName, clbStdGp,
            clbStdGp, clbBCDBMD, clbBCDBMD, clbPlac, clbPlac, clbPlac, clbPlac, clbPlac, clbPlac, clbPlac,
            clbPlac, clbPlac, clbPlac, clbAsso, clbAsso, clbSour, clbSour, clbSour, clbSour, clbIndi,
            clbIndi, clbIndFam, clbIndFam, clbSour, clbPlac, clbNote, clbObje, clbRepo, clbFam}
        Dim idx() As Integer = {0, 1, 1, 5, 6, 8, 11, 1, 2, 5, 7, 2, 4, 1, 2, 5, 7, 0, 1, 7, 1, 3, 3, 1, 2, 3, 9, 10, 0, 0,
            1, 2, 3, 0, 1, 2, 0, 0, 3, 4, 6, 4, 6, 0, 3, 4, 5, 6, 7, 8, 9, 10, 11, 0, 1, 2, 0, 4, 12, 0,
            1, 2, 3, 13, 12, 2, 3, 4, 0}
        Dim sSkip As String = ""
        ' The upper bound 68 matches the 69 entries of both arrays.
        For i As Integer = 0 To 68
            sSkip &= If(clb(i).GetItemChecked(idx(i)), "1", "0")
        Next
        ' sStdTagSel is rebuilt from the lists before Arr(30) to Arr(33) copy it.
        BuildStdTagSel()
        ' Fifteen flags, one per special definition, in the order of the arguments.
        Arr(0) = "grpSpezDefN=" & F(chkSpezKartNr.Checked, chkSpezRel.Checked, chkSpezBueOrt.Checked, chkSpezLebOrt.Checked, chkSpezMarNam.Checked,
            chkSpezNonMar.Checked, chkSpezDiv.Checked, chkSpezAddr.Checked, chkSpezSpGp.Checked, chkSpezOccu.Checked, chkSpezAdop.Checked,
            chkSpezRuf.Checked, chkSpezDsSp.Checked, chkSpezName.Checked, chkSpezHofNam.Checked)
        Arr(1) = "grpKartNrMeth=" & F(rdbKartNr1.Checked, rdbKartNr2.Checked)
        ' The two fields are joined with ";", for example "txtKartNr=A;B".
        Arr(2) = "txtKartNr=" & txtKartNr1.Text & ";" & txtKartNr2.Text
        Arr(3) = "grpRelMeth=" & F(chkRel1.Checked, chkRel2.Checked, chkRel3.Checked, chkRel4.Checked, chkRel5.Checked)
        Arr(4) = "txtRel2=" & txtRel2.Text
        Arr(5) = "grpBueOrtMeth=" & F(rdbBueOrt1.Checked, rdbBueOrt2.Checked, rdbBueOrt3.Checked, rdbBueOrt4.Checked, rdbBueOrt5.Checked)
        Arr(6) = "txtBueOrt=" & String.Join(";", txtBueOrt1.Text, txtBueOrt2.Text, txtBueOrt3.Text, txtBueOrt4.Text, txtBueOrt5.Text)
        Arr(7) = "grpLebOrtMeth=" & F(rdbLebOrt1.Checked, rdbLebOrt2.Checked, rdbLebOrt3.Checked, rdbLebOrt4.Checked, rdbLebOrt5.Checked, rdbLebOrt6.Checked)
        Arr(8) = "txtLebOrt=" & String.Join(";", txtLebOrt1.Text, txtLebOrt2.Text, txtLebOrt3.Text, txtLebOrt4.Text, txtLebOrt5.Text)
        Arr(9) = "grpHofNamMeth=" & F(rdbHofNam1.Checked, rdbHofNam2.Checked, rdbHofNam3.Checked, rdbHofNam4.Checked, rdbHofNam5.Checked)
        Arr(10) = "txtHofNam=" & String.Join(";", txtHofNam1.Text, txtHofNam2.Text, txtHofNam3.Text, txtHofNam4.Text, txtHofNam5.Text)
        ' Two parts separated by ";": four method flags, then two option flags, for example
        ' "0100;10".
        Arr(11) = "grpMarNamMeth=" & F(rdbHeirNam1.Checked, rdbHeirNam2.Checked, rdbHeirNam3.Checked, rdbHeirNam4.Checked) & ";" & F(chkMarNam.Checked, rdbMarNamLast.Checked)
        Arr(12) = "txtMarNam=" & String.Join(";", txtHeirNam1.Text, txtHeirNam2.Text, txtHeirNam3.Text, txtHeirNam4.Text)
        Arr(13) = "grpNonMarMeth=" & F(rdbNonMar1.Checked, rdbNonMar2.Checked, rdbNonMar3.Checked, rdbNonMar4.Checked)
        Arr(14) = "txtNonMar=" & String.Join(";", txtNonMar1.Text, txtNonMar2.Text, txtNonMar3.Text, txtNonMarEnd11.Text, txtNonMarEnd12.Text)
        Arr(15) = "grpOccuMeth=" & F(rdbOccu1.Checked, rdbOccu2.Checked)
        Arr(16) = "txtOccu=" & txtOccu1.Text & ";" & txtOccu2.Text
        Arr(17) = "grpAddrMeth=" & F(rdbAddr1.Checked, rdbAddr2.Checked, chkAddrNam.Checked, chkPhon.Checked, chkEF.Checked, chkWU.Checked)
        Arr(18) = "grpAdopMeth=" & F(chkAdop1.Checked, chkAdop2.Checked, chkAdop3.Checked, chkAdop4.Checked)
        ' Only this line joins its four fields with "¤" instead of ";".
        Arr(19) = "txtElKiBez=" & String.Join("¤", txtKiElA.Text, txtKiElB.Text, txtKiElU.Text, txtKiElF.Text)
        ' Sixteen flags: chkPer1 to chkPer8, then chkEhe1 to chkEhe8. For group 3 the flags are at
        ' 0-based positions 2 and 10.
        Arr(20) = "grpSpGp=" & F(chkPer1.Checked, chkPer2.Checked, chkPer3.Checked, chkPer4.Checked, chkPer5.Checked, chkPer6.Checked, chkPer7.Checked, chkPer8.Checked,
            chkEhe1.Checked, chkEhe2.Checked, chkEhe3.Checked, chkEhe4.Checked, chkEhe5.Checked, chkEhe6.Checked, chkEhe7.Checked, chkEhe8.Checked)
        Arr(21) = "txtSpGp1=" & String.Join(";", txtSpGp11.Text, txtSpGp12.Text, txtSpGp13.Text)
        Arr(22) = "txtSpGp2=" & String.Join(";", txtSpGp21.Text, txtSpGp22.Text, txtSpGp23.Text)
        Arr(23) = "txtSpGp3=" & String.Join(";", txtSpGp31.Text, txtSpGp32.Text, txtSpGp33.Text)
        Arr(24) = "txtSpGp4=" & String.Join(";", txtSpGp41.Text, txtSpGp42.Text, txtSpGp43.Text)
        Arr(25) = "txtSpGp5=" & String.Join(";", txtSpGp51.Text, txtSpGp52.Text, txtSpGp53.Text)
        Arr(26) = "txtSpGp6=" & String.Join(";", txtSpGp61.Text, txtSpGp62.Text, txtSpGp63.Text)
        Arr(27) = "txtSpGp7=" & String.Join(";", txtSpGp71.Text, txtSpGp72.Text, txtSpGp73.Text)
        Arr(28) = "txtSpGp8=" & String.Join(";", txtSpGp81.Text, txtSpGp82.Text, txtSpGp83.Text)
        Arr(29) = "grpStdDef=" & F(chkStdIattr.Checked, chkStdIeven.Checked, chkStdFeven.Checked, chkStdLds.Checked)
        Arr(30) = "StdIattr=" & sStdTagSel(0)
        Arr(31) = "StdIeven=" & sStdTagSel(1)
        Arr(32) = "StdFeven=" & sStdTagSel(2)
        Arr(33) = "StdLeven=" & sStdTagSel(3)
        ' The entries are joined with ";"; an empty list gives "SkipTag=".
        Arr(34) = "SkipTag=" & String.Join(";", lstSkipTag.Items.Cast(Of String))
        Arr(35) = "SkipEtype=" & String.Join(";", lstSkipEtype.Items.Cast(Of String))
        Arr(36) = "grpSkipSubTag=" & sSkip
        Arr(37) = "Tag1AddIattr=" & Lst2StringAdd1(0)
        Arr(38) = "Tag1AddIeven=" & Lst2StringAdd1(1)
        Arr(39) = "Tag1AddFam=" & Lst2StringAdd1(2)
        Arr(40) = "Tag1AddNote=" & Lst2StringAdd1(3)
        Arr(41) = "Tag1AddRepo=" & Lst2StringAdd1(4)
        Arr(42) = "Tag1AddSour=" & Lst2StringAdd1(5)
        Arr(43) = "Tag2AddStd=" & Lst2StringAdd2(0)
        Arr(44) = "Tag2AddName=" & Lst2StringAdd2(1)
        Arr(45) = "Tag2AddBCDB=" & Lst2StringAdd2(2)
        Arr(46) = "Tag2AddMD=" & Lst2StringAdd2(3)
        Arr(47) = "Tag2Add1Tg=" & Lst2StringAdd2(4)
        Arr(48) = "Tag2AddSpec=" & Lst2StringAdd2(5)
        ' Position 3 of the first part is not used; 4 and 5 are single digits.
        Arr(49) = "grpOpt=" & F(chkOptConc.Checked, chkOptMarr.Checked, chkOptName.Checked, False) & CInt(nudOptPlac.Value) & Math.Max(0, cmbTitlName.SelectedIndex) &
            F(chkOptBapm.Checked, chkSkipNoName.Checked, chkEliEmpCont.Checked, chkOptPlac.Checked) & "¤" & F(chkOptBCDB.Checked, rdbOptFrst.Checked, rdbOptLast.Checked, rdbOptAll.Checked)
        Arr(50) = "grpRufMeth=" & F(rdbRuf1.Checked, rdbRuf2.Checked, rdbRuf3.Checked)
        ' The fourth field is the text of the combo box cmbRuf3, not of a text box.
        Arr(51) = "txtRuf=" & String.Join(";", txtRuf1.Text, txtRuf21.Text, txtRuf22.Text, cmbRuf3.Text, txtRuf3.Text)
        Arr(52) = "grpDsSpMeth=" & F(rdbDsSp1.Checked, rdbDsSp2.Checked, rdbDsSp3.Checked, rdbDsSp4.Checked, rdbDsSp5.Checked)
        ' Six fields: txtDsSp1 to txtDsSp5, then txtDsSp51.
        Arr(53) = "txtDsSp=" & String.Join(";", txtDsSp1.Text, txtDsSp2.Text, txtDsSp3.Text, txtDsSp4.Text, txtDsSp5.Text, txtDsSp51.Text)
        Arr(54) = "txtDiv1=" & txtDiv1.Text
        Arr(55) = "grpNameMeth=" & F(rdbName1.Checked, rdbName2.Checked)
    End Sub

    Private Sub CmdEditDef_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditDef.Click
        ' The list is written again before it is opened, so the editor shows the current profile.
        ListOgp()
        ' The file is opened with the editor from sListTxtEdit.
        Base.EditFile(sListFile, sListTxtEdit, lMb(5), lMb(6))
    End Sub

    Private Sub CmdDelDef_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelDef.Click
        ' Nothing happens, and no message is shown, when no profile is named or the list file does
        ' not exist.
        If sOgpFile.Length > 0 AndAlso File.Exists(sListFile) Then
            Try
                File.Delete(sListFile)
                WriteTss(Base.InsDat(lMb(85), sListFile, "", "", ""))
            Catch ex As Exception
                MessageBox.Show(Base.InsDat(lMb(6), "DeleteList", "File.Delete(" & sListFile & ")", "", "") & ex.Message, lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes the profile list sListFile ("profile.ogp.txt"): header, the chosen special
    ''' definitions, the standard tags, special groups, skipped tags and types, extra tags, options.
    ''' </summary>
    Private Sub ListOgp()
        Dim sTxt As String
        ' Without a profile no list is written, and the status names the missing ogp file.
        If sOgpFile.Length = 0 Then
            WriteTss(Base.InsDat(lMb(33), "ogp", "", "", ""))
            Exit Sub
        End If
        ' Each run overwrites the whole list file in UTF-8.
        _outputWriter = New StreamWriter(sListFile, False, System.Text.Encoding.UTF8)
        _outputWriter.WriteLine(Base.InsDat(Messages(3), CStr(Now), "", "", "") & "  -  OFB-GedcomProfil " & PgmVers)
        ' The second value is the last write time of the profile, or empty when the file does not
        ' exist.
        _outputWriter.WriteLine(Base.InsDat(Messages(9), sOgpFile, If(File.Exists(sOgpFile), CStr(File.GetLastWriteTime(sOgpFile)), ""), "", ""))
        _outputWriter.WriteLine(Messages(17))
        ListSpez(chkSpezKartNr, {rdbKartNr1, rdbKartNr2}, {txtKartNr1, txtKartNr2})
        If chkSpezRel.Checked Then
            ' The captions of the checked relation boxes are joined with ", ". The text of txtRel2
            ' is added only when chkRel2 is checked.
            sTxt = String.Join(", ", From c In {chkRel1, chkRel2, chkRel3, chkRel4, chkRel5} Where c.Checked Select c.Text.Trim)
            _outputWriter.WriteLine("   " & chkSpezRel.Text.Trim & ": " & sTxt & If(chkRel2.Checked, " - """ & txtRel2.Text & """", ""))
        End If
        ListSpez(chkSpezBueOrt, {rdbBueOrt1, rdbBueOrt2, rdbBueOrt3, rdbBueOrt4, rdbBueOrt5}, {txtBueOrt1, txtBueOrt2, txtBueOrt3, txtBueOrt4, txtBueOrt5})
        ' The sixth method has no text field, so its line shows only the method caption.
        ListSpez(chkSpezLebOrt, {rdbLebOrt1, rdbLebOrt2, rdbLebOrt3, rdbLebOrt4, rdbLebOrt5, rdbLebOrt6}, {txtLebOrt1, txtLebOrt2, txtLebOrt3, txtLebOrt4, txtLebOrt5, Nothing})
        ListSpez(chkSpezHofNam, {rdbHofNam1, rdbHofNam2, rdbHofNam3, rdbHofNam4, rdbHofNam5}, {txtHofNam1, txtHofNam2, txtHofNam3, txtHofNam4, txtHofNam5})
        ListSpez(chkSpezMarNam, {rdbHeirNam1, rdbHeirNam2, rdbHeirNam3, rdbHeirNam4}, {txtHeirNam1, txtHeirNam2, txtHeirNam3, txtHeirNam4})
        ListSpez(chkSpezNonMar, {rdbNonMar1, rdbNonMar2, rdbNonMar3, rdbNonMar4}, {txtNonMar1, txtNonMar2, txtNonMar3, txtNonMarEnd11})
        If chkSpezDiv.Checked Then _outputWriter.WriteLine("   " & chkSpezDiv.Text.Trim & ": """ & txtDiv1.Text & """")
        ' Both address methods have no text field, so only the chosen method is listed.
        ListSpez(chkSpezAddr, {rdbAddr1, rdbAddr2}, {Nothing, Nothing})
        ListSpez(chkSpezOccu, {rdbOccu1, rdbOccu2}, {txtOccu1, txtOccu2})
        If chkSpezAdop.Checked Then _outputWriter.WriteLine("   " & chkSpezAdop.Text.Trim & ": " & String.Join(", ", From c In {chkAdop1, chkAdop2, chkAdop3, chkAdop4} Where c.Checked Select c.Text.Trim))
        ListSpez(chkSpezRuf, {rdbRuf1, rdbRuf2, rdbRuf3}, {txtRuf1, txtRuf21, txtRuf3})
        ListSpez(chkSpezDsSp, {rdbDsSp1, rdbDsSp2, rdbDsSp3, rdbDsSp4, rdbDsSp5}, {txtDsSp1, txtDsSp2, txtDsSp3, txtDsSp4, txtDsSp5})
        ListSpez(chkSpezName, {rdbName1, rdbName2}, {Nothing, Nothing})

        _outputWriter.WriteLine(Messages(18))
        ' On a single-line If, the statements after ":" also belong to the condition, so a group's
        ' tags are listed only when its box is checked.
        If chkStdIattr.Checked Then _outputWriter.WriteLine(" " & chkStdIattr.Text.Trim) : OutListStdGrp(lstIattrAva, lstIattrSel)
        If chkStdIeven.Checked Then _outputWriter.WriteLine(" " & chkStdIeven.Text.Trim) : OutListStdGrp(lstIevenAva, lstIevenSel)
        If chkStdFeven.Checked Then _outputWriter.WriteLine(" " & chkStdFeven.Text.Trim) : OutListStdGrp(lstFevenAva, lstFevenSel)
        If chkStdLds.Checked Then _outputWriter.WriteLine(" " & chkStdLds.Text.Trim) : OutListStdGrp(lstLevenAva, lstLevenSel)

        ' The eight special groups appear only when that special definition is checked.
        If chkSpezSpGp.Checked Then
            _outputWriter.WriteLine(Messages(19))
            OutListSpecGrp(chkPer1.Checked, chkEhe1.Checked, txtSpGp11.Text, txtSpGp12.Text, txtSpGp13.Text)
            OutListSpecGrp(chkPer2.Checked, chkEhe2.Checked, txtSpGp21.Text, txtSpGp22.Text, txtSpGp23.Text)
            OutListSpecGrp(chkPer3.Checked, chkEhe3.Checked, txtSpGp31.Text, txtSpGp32.Text, txtSpGp33.Text)
            OutListSpecGrp(chkPer4.Checked, chkEhe4.Checked, txtSpGp41.Text, txtSpGp42.Text, txtSpGp43.Text)
            OutListSpecGrp(chkPer5.Checked, chkEhe5.Checked, txtSpGp51.Text, txtSpGp52.Text, txtSpGp53.Text)
            OutListSpecGrp(chkPer6.Checked, chkEhe6.Checked, txtSpGp61.Text, txtSpGp62.Text, txtSpGp63.Text)
            OutListSpecGrp(chkPer7.Checked, chkEhe7.Checked, txtSpGp71.Text, txtSpGp72.Text, txtSpGp73.Text)
            OutListSpecGrp(chkPer8.Checked, chkEhe8.Checked, txtSpGp81.Text, txtSpGp82.Text, txtSpGp83.Text)
        End If

        ListItems(Messages(24), lstSkipTag)
        ListItems(Messages(25), lstSkipEtype)
        Dim lst1() As ListBox = {lstAdd1Iat, lstAdd1Iev, lstAdd1F, lstAdd1N, lstAdd1R, lstAdd1S}
        Dim lst2() As ListBox = {lstAdd2Std, lstAdd2Name, lstAdd2BCDB, lstAdd2MD, lstAdd2Add1, lstAdd2Spec}
        _outputWriter.WriteLine(Messages(26))
        ' The first six items of cmbAdd1Grp serve as titles, in the order of lst1.
        For i As Integer = 0 To 5
            ListItems("   " & cmbAdd1Grp.Items(i).ToString & ": ", lst1(i))
        Next
        _outputWriter.WriteLine(Messages(27))
        For i As Integer = 0 To 5
            ListItems("   " & cmbAdd2Grp.Items(i).ToString & ": ", lst2(i))
        Next
        ' Line breaks in the option captions are turned into spaces, so each option stays on one
        ' list line.
        _outputWriter.WriteLine(Messages(28) & String.Join(", ", From c In {chkOptConc, chkOptMarr, chkOptName, chkOptPlac, chkOptBapm, chkSkipNoName, chkEliEmpCont, chkOptBCDB} Where c.Checked Select c.Text.Replace(vbNewLine, " ").Trim))
        ' "*****" closes the list.
        _outputWriter.WriteLine("*****")
        _outputWriter.Close()
        WriteTss(Base.InsDat(lMb(84), sListFile, "", "", ""))
    End Sub

    ''' <summary>
    ''' One line for a checked special definition: its caption, the chosen method and the tag or
    ''' text of that method (none where the method has no field).
    ''' </summary>
    Private Sub ListSpez(ByVal chk As CheckBox, ByVal rdb() As RadioButton, ByVal txt() As TextBox)
        If Not chk.Checked Then Exit Sub
        ' A line is written for each checked radio button in rdb; txt(i) belongs to rdb(i), so
        ' both arrays must have the same length.
        For i As Integer = 0 To rdb.Length - 1
            If rdb(i).Checked Then _outputWriter.WriteLine("   " & chk.Text.Trim & ": " & rdb(i).Text.Trim & If(txt(i) Is Nothing, "", " - """ & txt(i).Text & """"))
        Next
    End Sub

    ''' <summary>
    ''' The entries of a list after its title, joined with ", " and wrapped by OutList at 100
    ''' characters; an empty list writes nothing.
    ''' </summary>
    Private Sub ListItems(ByVal sTit As String, ByVal lst As ListBox)
        ' An empty list writes neither its title nor any entries.
        If lst.Items.Count = 0 Then Exit Sub
        Dim sTxt As String = sTit
        For i As Integer = 0 To lst.Items.Count - 1
            sTxt &= lst.Items(i).ToString & If(i < lst.Items.Count - 1, ", ", "")
            ' OutList is given the growing text after each entry; whatever is left in sTxt is
            ' written after the loop if it is not blank.
            OutList(sTxt)
        Next
        If sTxt.Trim.Length > 0 Then _outputWriter.WriteLine(sTxt)
    End Sub

    ''' <summary>
    ''' Both explanation buttons show the same house-name message.
    ''' </summary>
    Private Sub CmdExplHofname_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExplHofname.Click, cmdExplHofname1.Click
        MessageBox.Show(Messages(13), Messages(16), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
