''' <summary>
''' Saves and restores the program's settings as a text file of "name=value" lines, moving each
''' value into or out of the controls on the GedDup form. TransData parses one setting into control
''' states and TransMaskGdsdData does the reverse, filling slots 0 to 12 of a string array with one
''' line per setting in a fixed order. ReadGdsdData checks the file's version header and then feeds
''' every non-comment line to TransData. When the file uses an older layout, ReadGdsdData rewrites
''' it through WriteGdsdData. GedDup.MskOld holds the state as last loaded or saved, and
''' Check4SaveValid compares it with a fresh GedDup.MskNew to decide whether to offer a save.
''' </summary>
Public Class GdsdInOut
    ''' <summary>
    ''' Reader for the settings file; it is opened and closed within ReadGdsdData and is not used
    ''' elsewhere here.
    ''' </summary>
    Dim oFiR As System.IO.StreamReader

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Resets the form to default settings by passing default strings through TransData, so the
    ''' defaults take the same parsing and padding path as values loaded from a file.
    ''' </summary>
    Public Sub InitGdsdForm()
        GedDup.cmbFormComp.SelectedIndex = 0
        GedDup.cmbDupDateComp.SelectedIndex = 2
        GedDup.cmbDupDateTyp.SelectedIndex = 1
        GedDup.txtGedDatei.Text = ""
        GedDup.txtGed2Datei.Text = ""
        GedDup.lstOut.Items.Clear()
        GedDup.sGdsdFileLoaded = ""
        TransData("BaseOption", "10")
        ' With v(0)="0", TransData pads to "00000000" and appends "10", so only chkDup0Date is on;
        ' "0", "010" and "4" set format index 0, date tolerance 10 and minimum 4.
        TransData("DuplOpt", "0¤0¤010¤4")
        TransData("ReadGedOption1", "0¤¤¤¤20")
        TransData("IdOption", "0¤")
        TransData("OutOption", "1¤CHAN")
        TransData("GedFile1", "")
        TransData("GedFile2", "")
        TransData("NoFile", "¤0")
        TransData("MergeOption", "")
        TransData("SyncOption", "")
        TransData("FontLst", "9¤9¤9")
        GedDup.InitNoduData()
        GedDup.grpDataOut.Text = GedDup.Base.InsDat(GedDup.lMs(104), "nodu", "", "", "")
        GedDup.lblDataOut.Text = GedDup.lMs(102)
        GedDup.lstDataOut.Items.Clear()
        GedDup.FillSkipName(GedDup.sNameSkipO)
        GedDup.FillSkipDup(GedDup.sDupSkipO)
        GedDup.iAnzGd = 0
        GedDup.InitTabList()
        GedDup.WriteTss(GedDup.lMs(0))
        ' Takes the baseline snapshot last, after every control holds its default, so
        ' Check4SaveValid reports no change until the user edits something.
        TransMaskGdsdData(GedDup.MskOld)
    End Sub

    ''' <summary>
    ''' Loads a settings file into the form; version checks can abort the load or reset the form
    ''' before any setting is applied.
    ''' </summary>
    Public Sub ReadGdsdData(fina As String)
        Dim zz, sVon, sVon1 As String
        Dim bOlder360, bNew3c, bNew311c As Boolean
        Dim bReadOnly As Boolean = False

        ' The file's age is captured before it is opened and is later one of the reasons to
        ' rewrite the file in the current layout.
        bOlder360 = GedDup.Base.IsLastSaveOlderThan(360, fina)
        ' A True result means the file is read as UTF-8; otherwise the system's default code page
        ' is used.
        If GedDup.Base.CheckAndConvert2Utf8N(fina, True) Then
            oFiR = New System.IO.StreamReader(fina, System.Text.Encoding.UTF8)
        Else
            oFiR = New System.IO.StreamReader(fina, System.Text.Encoding.Default)
        End If
        Try

        GedDup.WriteTss("")
        zz = oFiR.ReadLine
        ' An empty file has no header line, so the load stops with an error box and no setting
        ' changes.
        If zz Is Nothing Then
            MessageBox.Show(GedDup.Base.InsDat(GedDup.lMb(20), "gdsd", "", "", ""), GedDup.Base.InsDat(GedDup.lMb(17), "gdsd", "", "", ""),
                            MessageBoxButtons.OK, MessageBoxIcon.Hand)
            oFiR.Close()
            Exit Sub
        End If
        ' The version is the text after the last space of the first line, padded or cut to 5
        ' characters and compared as a string; for example, "4.1.3" sorts below "4.1.4" and the
        ' file is refused.
        If "4.1.4" > zz.Substring(1 + zz.LastIndexOf(" ")).PadRight(5, " "c).Substring(0, 5) Then
            zz = GedDup.Base.InsDat(GedDup.lMb(3), fina, "", "", "")
            MessageBox.Show(zz, GedDup.Base.InsDat(GedDup.lMb(21), "gdsd", "", "", ""), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            oFiR.Close()
            Exit Sub
        End If
        ' Both version strings are padded to equal length before comparing; for example, a file
        ' marked "5.2.0" sorts above "5.1.3", which is the version WriteGdsdData writes, so the
        ' user is asked before a newer file is loaded.
        sVon = zz.Substring(1 + zz.LastIndexOf(" "))
        sVon1 = "5.1.3"
        If sVon.Length < sVon1.Length Then sVon = sVon.PadRight(sVon1.Length)
        If sVon1.Length < sVon.Length Then sVon1 = sVon1.PadRight(sVon.Length)
        If sVon1 < sVon Then
            Dim erg As DialogResult
            erg = MessageBox.Show(GedDup.Base.InsDat(GedDup.lMb(59), GedDup.cmbGdsdDatei.Text, sVon, "gdsd", ""),
                                  GedDup.Base.InsDat(GedDup.lMb(21), "gdsd", "", "", ""),
                                  MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            ' Declining resets the form to defaults and leaves the file unread.
            If erg = Windows.Forms.DialogResult.No Then
                GedDup.WriteTss(GedDup.lMb(26))
                InitGdsdForm()
                oFiR.Close()
                Exit Sub
            End If
        End If
        ' These flags mark files whose header version sorts below the given strings; they are used
        ' to adjust values and to force a rewrite.
        bNew3c = "3.1.0c" > zz.Substring(1 + zz.LastIndexOf(" ")).PadRight(6, " "c)
        bNew311c = "4.1.1a" > zz.Substring(1 + zz.LastIndexOf(" ")).PadRight(6, " "c)
        ' The header line is included in the loop but is skipped because it starts with "//", as
        ' are blank lines and other comment lines.
        While zz IsNot Nothing
            If zz.Length > 0 AndAlso Not zz.StartsWith("//") Then
                ' Name and value are cleared before each split so a line the split does not fill
                ' cannot reuse the previous pair.
                sVon = "" : sVon1 = ""
                GedDup.Base.SplitNameText(sVon, sVon1, zz, "="c)
                ' For files flagged this way, "_CREAT" is removed from the SkipDate list and the
                ' gaps are collapsed; for example, "BIRT;_CREAT;DEAT" becomes "BIRT;;DEAT" and
                ' then "BIRT;DEAT".
                If bNew3c AndAlso sVon = "SkipDate" AndAlso sVon1.IndexOf("_CREAT") > -1 Then
                    sVon1 = sVon1.Replace("_CREAT", "")
                    sVon1 = sVon1.Replace(";;", ";").Trim(New Char() {";"c})
                End If
                ' TransMaskGdsdData never writes a CheckOption line, so a file containing one is
                ' rewritten below, with BaseOption holding the same choice.
                If sVon = "CheckOption" Then
                    bReadOnly = True
                End If
                TransData(sVon, sVon1)
            End If
            zz = oFiR.ReadLine
        End While
        Finally
            oFiR.Close()
        End Try
        ' The rewrite happens after the reader is closed, and it is built from the controls, which
        ' now hold the loaded values.
        If bReadOnly OrElse bOlder360 OrElse bNew311c OrElse bNew3c Then
            WriteGdsdData(fina)
        End If

        GedDup.WriteTss(GedDup.Base.InsDat(GedDup.lMs(2), "gdsd", "", "", ""))
        ' The data is loaded only when the path set by the NoFile entry exists; TransData already
        ' blanks a path that does not exist.
        If System.IO.File.Exists(GedDup.txtNoDupDatei.Text) Then GedDup.GetNoduData()
    End Sub


    ''' <summary>
    ''' Writes the current control states to the file, keeping a backup first, and reports any
    ''' failure in a message box.
    ''' </summary>
    Public Sub WriteGdsdData(ByVal fina As String)
        Dim j As Byte

        ' MskNew is refreshed from the controls first, so the file always reflects what is on
        ' screen; MskOld is not updated here.
        TransMaskGdsdData(GedDup.MskNew)
        GedDup.Base.Copy2Bak(fina)
        Dim oFiW As System.IO.StreamWriter = Nothing
        Try
            ' False overwrites the whole file; UTF-8 is used for writing.
            oFiW = New System.IO.StreamWriter(fina, False, System.Text.Encoding.UTF8)
            ' The first header line carries the version after its last space, which is where
            ' ReadGdsdData looks for it.
            oFiW.WriteLine("// " & GedDup.lMs(1) & ", Version 5.1.3")
            oFiW.WriteLine("// " & GedDup.lMb(90) & GedDup.Text.Substring(2 + GedDup.Text.IndexOf("-  ")))
            oFiW.WriteLine("// " & GedDup.Base.InsDat(GedDup.lMb(16), GedDup.PgmName, "", "", ""))
            ' Writes MskNew in slot order, which matches the order in which TransMaskGdsdData
            ' fills the array.
            For j = 0 To GedDup.MskNew.Length - 1
                oFiW.WriteLine(GedDup.MskNew(j))
            Next
            oFiW.Close()
            GedDup.WriteTss(GedDup.lMb(29))
        Catch ex As Exception
            If oFiW IsNot Nothing Then
                Try
                    oFiW.Close()
                Catch
                End Try
            End If
            GedDup.WriteTss(GedDup.lMs(4))
            MessageBox.Show(GedDup.Base.InsDat(GedDup.lMb(6), "WriteGdsdData", "StreamWriter", "", "") & ex.Message,
                            GedDup.lMb(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the user whether to save when the current settings differ from the MskOld baseline.
    ''' </summary>
    Public Sub Check4SaveValid()
        Dim j As Byte
        Dim bChanged As Boolean = False
        Dim erg As DialogResult

        TransMaskGdsdData(GedDup.MskNew)
        ' Arrays of different lengths always count as changed; otherwise the first differing line
        ' ends the comparison.
        If GedDup.MskOld.Length = GedDup.MskNew.Length Then
            For j = 0 To GedDup.MskOld.Length - 1
                If GedDup.MskOld(j) <> GedDup.MskNew(j) Then
                    bChanged = True
                    Exit For
                End If
            Next
        Else
            bChanged = True
        End If
        If bChanged Then
            erg = MessageBox.Show(GedDup.Base.InsDat(GedDup.lMb(11), "gdsd", "", "", ""), GedDup.lMb(10) & " gdsd-" & GedDup.lMb(9),
                                  MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If erg = Windows.Forms.DialogResult.Yes Then
                ' With Yes, saving is left to GdsdSpeicher.
                GedDup.GdsdSpeicher()
            Else
                ' With No, the current state becomes the new baseline, so the same unsaved changes
                ' do not trigger the question again; Clone keeps the two arrays separate for later
                ' calls that refill MskNew.
                GedDup.MskOld = CType(GedDup.MskNew.Clone, String())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies one setting to the form by name; names that no branch lists are ignored. Values are
    ''' padded or split with spare separators, so missing trailing fields take defaults instead of
    ''' failing on an index.
    ''' </summary>
    Public Sub TransData(ByVal t As String, ByVal u As String)
        Dim v() As String

        Select Case t
            ' CheckOption is read only for its comparison mode, and only when its second character
            ' is "1"; for example, "0101" checks rdbComp2Ged.
            Case "CheckOption"
                u = u.PadRight(4, "0"c)
                If u(1) = "1"c Then
                    GedDup.rdbComp2Ged.Checked = ("1" = u(3))
                    GedDup.rdbComp1Ged.Checked = ("1" <> u(3))
                End If
            Case "BaseOption"
                ' For example, "10" checks rdbComp1Ged and leaves chkUidOnly off; a lone "1" is
                ' padded to "10".
                u = u.PadRight(2, "0"c)
                GedDup.rdbComp1Ged.Checked = ("1" = u(0))
                GedDup.rdbComp2Ged.Checked = ("1" <> u(0))
                GedDup.chkUidOnly.Checked = ("1" = u(1))
            Case "DuplOpt"
                ' Ten extra separators make sure indexes v(0) to v(8) exist even for an empty
                ' value.
                v = (u & "¤¤¤¤¤¤¤¤¤¤").Split("¤"c)
                ' A flag field of up to 7 characters is padded to 8 zeros with "10" appended for
                ' the last two flags; a longer field is padded to 10 with zeros.
                If v(0).Length <= 7 Then
                    u = v(0).PadRight(8, "0"c) & "10"
                Else
                    u = v(0).PadRight(10, "0"c)
                End If
                GedDup.chkDupOnam.Checked = ("1" = u(0))
                GedDup.chkMul1Onam.Checked = ("1" = u(1))
                GedDup.chkDupVnam.Checked = ("1" = u(2))
                ' The fourth flag is a digit that picks one of four radio buttons; any character
                ' other than 1 to 3 selects rdbDupVnAllEx, which TransMaskGdsdData writes as "0".
                Select Case u(3)
                    Case "1"c
                        GedDup.rdbDupVnAllBel.Checked = True
                    Case "2"c
                        GedDup.rdbDupVn1.Checked = True
                    Case "3"c
                        GedDup.rdbDupVn2.Checked = True
                    Case Else
                        GedDup.rdbDupVnAllEx.Checked = True
                End Select
                GedDup.chkDupNnam.Checked = ("1" = u(4))
                GedDup.chkMul1Nnam.Checked = ("1" = u(5))
                GedDup.chkDupDate.Checked = ("1" = u(6))
                GedDup.chkDupSex.Checked = ("1" = u(7))
                GedDup.chkDup0Date.Checked = ("1" = u(8))
                GedDup.chkDupDateExakt.Checked = ("1" = u(9))
                u = v(1).PadRight(1, "0"c)
                ' Only the first character of the field is used as the combo index and is checked
                ' against the range 0 to 2.
                GedDup.cmbFormComp.SelectedIndex = GedDup.Base.ChkRange(0, 2, Mid(u, 1, 1), "gdsd - " & t, GedDup.lMs(12), GedDup.lMs(11))
                u = v(2)
                GedDup.nudDupDate.Value = GedDup.Base.ChkRange(0, GedDup.nudDupDate.Maximum, u, "gdsd - " & t, GedDup.lMs(12), GedDup.lMs(11))
                ' An empty field falls back to "4" here and to "100" below, both inside their
                ' checked ranges.
                u = v(3) & IIf(v(3).Length = 0, "4", "")
                GedDup.nudMinDat.Value = GedDup.Base.ChkRange(1, 4, u, "gdsd - " & t, GedDup.lMs(12), GedDup.lMs(11))
                u = v(4) & IIf(v(4).Length = 0, "100", "")
                GedDup.nudListOut.Value = GedDup.Base.ChkRange(100, 9999, u, "gdsd - " & t, GedDup.lMs(12), GedDup.lMs(11))
                u = v(5).PadRight(4, "0"c)
                GedDup.chkBirtOut.Checked = ("1" = u(0))
                GedDup.chkDeatOut.Checked = ("1" = u(1))
                GedDup.chkPlacOut.Checked = ("1" = u(2))
                GedDup.chkOutAddData.Checked = ("1" = u(3))
                u = v(6)
                GedDup.txtDupNnamSep.Text = IIf(u.Length > 0, u, "-")
                u = v(7)
                ' An empty field becomes "21": index 2 for date comparison and 1 for date type,
                ' the same as the defaults in InitGdsdForm.
                If u.Length = 0 Then u = "21"
                GedDup.cmbDupDateComp.SelectedIndex = GedDup.Base.ChkRange(0, 2, Mid(u, 1, 1), "gdsd - " & t, GedDup.lMs(12), GedDup.lMs(11))
                GedDup.cmbDupDateTyp.SelectedIndex = GedDup.Base.ChkRange(0, 3, Mid(u, 2, 1), "gdsd - " & t, GedDup.lMs(12), GedDup.lMs(11))
                u = v(8)
                GedDup.txtDupOnamSep.Text = IIf(u.Length > 0, u, "-")
            ' These names are accepted without any effect, so files containing them load without
            ' changing any control.
            Case "DateOpt", "DateOpt1", "DateOptStd", "DateOptYr", "DateOptRange", "DateOptStdYr", "DateOptSpec", "DateTagName", "SkipDate",
                 "OthChkOption", "OthOptionF", "OthOptionW", "OthOptionM", "OthOptionMT", "OthOptionFT", "OthOptionST", "OthOptionMR"
            Case "SkipName"
                ' Entries are separated by ";", matching the joined list that TransMaskGdsdData
                ' writes.
                v = u.Split(";"c)
                GedDup.FillSkipName(v)
            Case "SkipDup"
                v = u.Split(";"c)
                GedDup.FillSkipDup(v)
            Case "ReadGedOption1"
                v = (u & "¤¤¤¤").Split("¤"c)
                ' The first character is the digit for nudOptPlac and the next six are flags; for
                ' example, the default "0" is padded to "0000000", which clears all six flags.
                u = v(0).PadRight(7, "0"c)
                GedDup.nudOptPlac.Value = u(0).ToString
                GedDup.chkEli_Vn.Checked = ("1" = u(1))
                GedDup.chkEli_Nn.Checked = ("1" = u(2))
                GedDup.chkEli_On.Checked = ("1" = u(3))
                GedDup.chkVnRepRom.Checked = ("1" = u(4))
                GedDup.chkVnDelNbr.Checked = ("1" = u(5))
                GedDup.chkEli_Date.Checked = ("1" = u(6))
                GedDup.txtEli_Vn.Text = v(1)
                GedDup.txtEli_Nn.Text = v(2)
                GedDup.txtEli_On.Text = v(3)
                ' An empty fifth field falls back to 20.
                GedDup.nudOutPlac.Value = IIf(v(4) = "", "20", v(4))
            Case "IdOption"
                v = (u & "¤").Split("¤"c)
                u = v(0).PadRight(1, "0"c)
                GedDup.chkIdOpt.Checked = ("1" = u(0))
                GedDup.txtIdOpt.Text = v(1)
            Case "OutOption"
                v = (u & "¤").Split("¤"c)
                ' Missing flags here are padded with "1", so they default to on, unlike the other
                ' options; for example, "1" becomes "1111".
                u = v(0).PadRight(4, "1"c)
                GedDup.chkChangeDate.Checked = ("1" = u(0))
                GedDup.chkDateListTxt.Checked = ("1" = u(1))
                GedDup.chkMultTagList.Checked = ("1" = u(2))
                GedDup.chkHtmlLog.Checked = ("1" = u(3))
                ' An empty tag name falls back to "CHAN" before PrepTagName handles it.
                GedDup.txtChangeDate.Text = GedDup.PrepTagName(IIf(v(1).Length > 0, v(1), "CHAN"))
            Case "GedFile1"
                GedDup.sGedFile = u
                GedDup.txtGedDatei.Text = u
            Case "GedFile2"
                GedDup.sGedFile2 = u
                GedDup.txtGed2Datei.Text = u
            ' "NoDup" is handled the same way as "NoFile"; a path that does not exist is cleared
            ' instead of kept.
            Case "NoFile", "NoDup"
                v = (u & "¤").Split("¤"c)
                If System.IO.File.Exists(v(0)) Then
                    GedDup.txtNoDupDatei.Text = v(0)
                Else
                    GedDup.txtNoDupDatei.Text = ""
                End If
                u = v(1).PadRight(1, "0"c)
                GedDup.rdbFileKey1.Checked = ("1" = u(0))
            Case "MergeOption"
                ' Five extra separators make sure fields v(0) to v(5) exist.
                v = (u & "¤¤¤¤¤").Split("¤"c)
                GedDup.Merge.txtChain.Text = v(0)
                u = v(1).PadRight(2, "0"c)
                GedDup.Mopt.chkMergeSortFile.Checked = ("1" = u(0))
                GedDup.Mopt.chkMergeLiOut.Checked = ("1" = u(1))
                u = v(2).PadRight(8, "0"c)
                GedDup.Mopt.chkBufferSave.Checked = ("1" = u(0))
                GedDup.Mopt.chkMoveChil.Checked = ("1" = u(1))
                GedDup.Mopt.chkMoveHW.Checked = ("1" = u(2))
                GedDup.Mopt.chkMoveFamc.Checked = ("1" = u(3))
                GedDup.Mopt.chkMoveFams.Checked = ("1" = u(4))
                GedDup.Mopt.chkCrossRef.Checked = ("1" = u(5))
                GedDup.Mopt.chkOthRef.Checked = ("1" = u(6))
                GedDup.Mopt.chkFam1Pers.Checked = ("1" = u(7))
                u = v(3).PadRight(5, "0"c)
                GedDup.Mopt.chkMoveChilAC.Checked = ("1" = u(0))
                GedDup.Mopt.chkMoveHWAC.Checked = ("1" = u(1))
                GedDup.Mopt.chkMoveFamcAC.Checked = ("1" = u(2))
                GedDup.Mopt.chkMoveFamsAC.Checked = ("1" = u(3))
                GedDup.Mopt.chkAutoCopyLines.Checked = ("1" = u(4))
                u = IIf(v(4).Length = 0, "0", v(4))
                GedDup.Mopt.nudTempGed.Value = GedDup.Base.ChkRange(0, GedDup.Mopt.nudTempGed.Maximum, u, "gdsd - " & t, GedDup.lMs(12), GedDup.lMs(11))
                ' The sixth field is stored padded to 4 characters and is written back unchanged
                ' by TransMaskGdsdData.
                GedDup.sMergeEgPk = v(5).PadRight(4, "0"c)
            Case "SyncOption"
                v = (u & "¤¤¤¤¤").Split("¤"c)
                GedDup.Sync.txtChain.Text = v(0)
                u = v(1).PadRight(2, "0"c)
                GedDup.Sopt.chkSyncSortFile.Checked = ("1" = u(0))
                GedDup.Sopt.chkSyncLiOut.Checked = ("1" = u(1))
                u = v(2).PadRight(6, "0"c)
                GedDup.Sopt.chkBufferSave.Checked = ("1" = u(0))
                GedDup.Sopt.chkActionMsg.Checked = ("1" = u(1))
                GedDup.Sopt.chkCopyLvl1.Checked = ("1" = u(2))
                GedDup.Sopt.chkEditPtrAll.Checked = ("1" = u(3))
                GedDup.Sopt.chkDelHWC.Checked = ("1" = u(4))
                GedDup.Sopt.chkNoDelMsg.Checked = ("1" = u(5))
                u = v(3).PadRight(1, "0"c)
                GedDup.Sopt.chkAutoCopyLines.Checked = ("1" = u(0))
                u = IIf(v(4).Length = 0, "0", v(4))
                GedDup.Sopt.nudTempGed.Value = GedDup.Base.ChkRange(0, GedDup.Sopt.nudTempGed.Maximum, u, "gdsd - " & t, GedDup.lMs(12), GedDup.lMs(11))
                GedDup.sSyncEgPk = v(5).PadRight(4, "0"c)
            Case "FontLst"
                ' Three font sizes are stored; only the first is applied to the list boxes here.
                v = (u & "¤¤").Split("¤"c)
                GedDup.iFontSize(0) = CType(v(0), Integer)
                GedDup.iFontSize(1) = CType(v(1), Integer)
                GedDup.iFontSize(2) = CType(v(2), Integer)
                GedDup.ListBoxSetup(GedDup.iFontSize(0))
        End Select
    End Sub

    ''' <summary>
    ''' Builds the settings lines from the current controls into Arr, which needs at least 13 slots;
    ''' the field order in each line mirrors what TransData reads.
    ''' </summary>
    Public Sub TransMaskGdsdData(ByRef Arr As String())

        Arr(0) = "BaseOption=" & IIf(GedDup.rdbComp1Ged.Checked, "1", "0") &
                                 IIf(GedDup.chkUidOnly.Checked, "1", "0")
        ' At most one radio digit is added for the name option, since those four buttons are meant
        ' to be mutually exclusive; Math.Max turns an unselected combo (-1) into 0.
        Arr(1) = "DuplOpt=" & IIf(GedDup.chkDupOnam.Checked, "1", "0") & IIf(GedDup.chkMul1Onam.Checked, "1", "0") & IIf(GedDup.chkDupVnam.Checked, "1", "0") & IIf(GedDup.rdbDupVnAllEx.Checked, "0", "") & IIf(GedDup.rdbDupVnAllBel.Checked, "1", "") & IIf(GedDup.rdbDupVn1.Checked, "2", "") & IIf(GedDup.rdbDupVn2.Checked, "3", "") & IIf(GedDup.chkDupNnam.Checked, "1", "0") & IIf(GedDup.chkMul1Nnam.Checked, "1", "0") & IIf(GedDup.chkDupDate.Checked, "1", "0") & IIf(GedDup.chkDupSex.Checked, "1", "0") & IIf(GedDup.chkDup0Date.Checked, "1", "0") & IIf(GedDup.chkDupDateExakt.Checked, "1", "0") &
"¤" & Math.Max(0, GedDup.cmbFormComp.SelectedIndex) &
"¤" & GedDup.nudDupDate.Value &
"¤" & GedDup.nudMinDat.Value &
"¤" & GedDup.nudListOut.Value &
"¤" & IIf(GedDup.chkBirtOut.Checked, "1", "0") & IIf(GedDup.chkDeatOut.Checked, "1", "0") & IIf(GedDup.chkPlacOut.Checked, "1", "0") & IIf(GedDup.chkOutAddData.Checked, "1", "0") &
"¤" & GedDup.txtDupNnamSep.Text &
"¤" & Math.Max(0, GedDup.cmbDupDateComp.SelectedIndex) & Math.Max(0, GedDup.cmbDupDateTyp.SelectedIndex) &
"¤" & GedDup.txtDupOnamSep.Text

        Dim z As Integer
        ' Joins the list items with ";" and then drops the leading separator; an empty list gives
        ' an empty value.
        Dim j As Integer = GedDup.lstSkipName.Items.Count
        Dim t As String = ""
        If j > 0 Then
            For z = 0 To j - 1
                t &= ";" & GedDup.lstSkipName.Items(z)
            Next
            t = t.Substring(1)
        End If
        Arr(2) = "GedFile1=" & GedDup.txtGedDatei.Text
        Arr(3) = "GedFile2=" & GedDup.txtGed2Datei.Text
        Arr(4) = "SkipName=" & t

        j = GedDup.lstSkipDup.Items.Count
        t = ""
        If j > 0 Then
            For z = 0 To j - 1
                t &= ";" & GedDup.lstSkipDup.Items(z)
            Next
            t = t.Substring(1)
        End If
        Arr(5) = "SkipDup=" & t

        Arr(6) = "ReadGedOption1=" & GedDup.nudOptPlac.Value & IIf(GedDup.chkEli_Vn.Checked, "1", "0") & IIf(GedDup.chkEli_Nn.Checked, "1", "0") & IIf(GedDup.chkEli_On.Checked, "1", "0") & IIf(GedDup.chkVnRepRom.Checked, "1", "0") & IIf(GedDup.chkVnDelNbr.Checked, "1", "0") & IIf(GedDup.chkEli_Date.Checked, "1", "0") &
"¤" & GedDup.txtEli_Vn.Text &
"¤" & GedDup.txtEli_Nn.Text &
"¤" & GedDup.txtEli_On.Text &
"¤" & GedDup.nudOutPlac.Value
        Arr(7) = "IdOption=" & IIf(GedDup.chkIdOpt.Checked, "1", "0") & "¤" & GedDup.txtIdOpt.Text
        ' Leading and trailing ";" are trimmed from the tag text before it is stored.
        Arr(8) = "OutOption=" & IIf(GedDup.chkChangeDate.Checked, "1", "0") & IIf(GedDup.chkDateListTxt.Checked, "1", "0") & IIf(GedDup.chkMultTagList.Checked, "1", "0") & IIf(GedDup.chkHtmlLog.Checked, "1", "0") & "¤" & GedDup.txtChangeDate.Text.Trim(New Char() {";"c})
        ' The key is always written as "NoFile", even when the file was loaded from a "NoDup"
        ' line.
        Arr(9) = "NoFile=" & GedDup.txtNoDupDatei.Text & "¤" & IIf(GedDup.rdbFileKey1.Checked, "1", "0")
        Arr(10) = "MergeOption=" & GedDup.Merge.txtChain.Text & "¤" & IIf(GedDup.Mopt.chkMergeSortFile.Checked, "1", "0") & IIf(GedDup.Mopt.chkMergeLiOut.Checked, "1", "0") & "¤" &
            IIf(GedDup.Mopt.chkBufferSave.Checked, "1", "0") & IIf(GedDup.Mopt.chkMoveChil.Checked, "1", "0") & IIf(GedDup.Mopt.chkMoveHW.Checked, "1", "0") & IIf(GedDup.Mopt.chkMoveFamc.Checked, "1", "0") & IIf(GedDup.Mopt.chkMoveFams.Checked, "1", "0") & IIf(GedDup.Mopt.chkCrossRef.Checked, "1", "0") & IIf(GedDup.Mopt.chkOthRef.Checked, "1", "0") & IIf(GedDup.Mopt.chkFam1Pers.Checked, "1", "0") & "¤" &
            IIf(GedDup.Mopt.chkMoveChilAC.Checked, "1", "0") & IIf(GedDup.Mopt.chkMoveHWAC.Checked, "1", "0") & IIf(GedDup.Mopt.chkMoveFamcAC.Checked, "1", "0") & IIf(GedDup.Mopt.chkMoveFamsAC.Checked, "1", "0") & IIf(GedDup.Mopt.chkAutoCopyLines.Checked, "1", "0") & "¤" &
            GedDup.Mopt.nudTempGed.Value & "¤" &
            GedDup.sMergeEgPk
        Arr(11) = "SyncOption=" & GedDup.Sync.txtChain.Text & "¤" & IIf(GedDup.Sopt.chkSyncSortFile.Checked, "1", "0") & IIf(GedDup.Sopt.chkSyncLiOut.Checked, "1", "0") & "¤" &
                IIf(GedDup.Sopt.chkBufferSave.Checked, "1", "0") & IIf(GedDup.Sopt.chkActionMsg.Checked, "1", "0") & IIf(GedDup.Sopt.chkCopyLvl1.Checked, "1", "0") & IIf(GedDup.Sopt.chkEditPtrAll.Checked, "1", "0") & IIf(GedDup.Sopt.chkDelHWC.Checked, "1", "0") & IIf(GedDup.Sopt.chkNoDelMsg.Checked, "1", "0") & "¤" &
                IIf(GedDup.Sopt.chkAutoCopyLines.Checked, "1", "0") & "¤" &
                GedDup.Sopt.nudTempGed.Value & "¤" &
                GedDup.sSyncEgPk
        Arr(12) = "FontLst=" & GedDup.iFontSize(0) & "¤" & GedDup.iFontSize(1) & "¤" & GedDup.iFontSize(2)
    End Sub

End Class
